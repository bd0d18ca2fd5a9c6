Imports System.Reflection
Imports NorriNix.ENUMS.PAR.INV
Imports NorriNix.TYPES
Imports Xunit

Public Class RegistrationTests

    ''' <summary>
    ''' Reads the value of each public shared field of pType as a string, which yields the key
    ''' constants declared directly in that type; nested types are not among the fields.
    ''' </summary>
    Private Shared Function ConstantsOf(ByVal pType As Type) As IEnumerable(Of String)
        Return pType.GetFields(BindingFlags.Public Or BindingFlags.Static).Select(Function(f) CStr(f.GetValue(Nothing)))
    End Function

    <Fact>
    Public Sub EveryInvoiceParameterKeyFindsItsEntry()
        Dim lParameters As New TINVParameterDescriptionType
        Dim lKeys = ConstantsOf(GetType(TCDINVParameter.PBL.PBLInvoiceOverview)).ToList()

        ' The count pins the number of keys, so adding or removing a constant means changing 33;
        ' each key must then map back to an entry carrying the same KeyUid.
        Assert.Equal(33, lKeys.Count)
        Assert.All(lKeys, Sub(k) Assert.Equal(k, lParameters.GetInfo(k).KeyUid))
    End Sub

    <Fact>
    Public Sub EveryParameterOfTheGroupsFindsItsEntryWithAName()
        Dim lParameters As New TINVParameterDescription2Type
        Dim lDomain As New Guid(DomainInfo.DomainUid)
        Dim lIds As New List(Of Long)
        For Each lEnum As Type In {GetType(PARPA.GENERAL), GetType(PARPA.INVOICING), GetType(PARPA.REPORT), GetType(PARPA.PRICELISTS), GetType(PARPA.UBL)}
            lIds.AddRange([Enum].GetValues(lEnum).Cast(Of Object)().Select(Function(v) Convert.ToInt64(v)))
        Next

        ' The five enums together must hold 27 values.
        Assert.Equal(27, lIds.Count)
        For Each lId As Long In lIds
            ' The group id is the parameter id rounded down to a thousand, e.g. 20005 - (20005 Mod
            ' 1000) = 20000; passing the id as the message shows which entry lacks a name.
            Dim lInfo = lParameters.GetInfo(lDomain, lId - lId Mod 1000, lId)
            Assert.Equal(lId, lInfo.flxParameterId)
            Assert.False(String.IsNullOrEmpty(lInfo.flxName), lId.ToString())
        Next
    End Sub

    <Fact>
    Public Sub EveryRightKeyFindsItsRight()
        Dim lRights As New TINVSecurityDescriptionType
        Dim lKeys = ConstantsOf(GetType(TCDINVSecurity.PL.MNMInvoiceOverview)).Concat(ConstantsOf(GetType(TCDINVSecurity.PL.MNMCategoryPriceGroups))).ToList()

        ' The keys of both nested classes together number 6, and each must resolve to a non-empty
        ' RightCd, with the key itself as the failure message.
        Assert.Equal(6, lKeys.Count)
        Assert.All(lKeys, Sub(k) Assert.False(String.IsNullOrEmpty(lRights.GetInfo(k).RightCd), k))
    End Sub

End Class
