Imports BrinoDex.TYPES
Imports Xunit

''' <summary>
''' The facts check each catalogue class against the keys, enum members and constant fields found by
''' reflection in the catalogue's own assembly, so a key that is declared but not registered fails
''' here.
''' </summary>
Public Class CatalogueTests

    <Fact>
    Public Sub EveryDeclaredOrderSettingKeyIsRegistered()
        Dim lCatalogue As New TORDParameterDescriptionType
        ' GetFields() with no arguments returns the public fields. Each one is read with no
        ' instance, so each must be Shared or Const, and its value is the setting key.
        For Each lField As Reflection.FieldInfo In GetType(TCDORDParameter.PL.MNMOrder).GetFields()
            Dim lKey As String = CStr(lField.GetValue(Nothing))
            ' The field name is the failure message, so a failure names the missing key.
            Assert.True(lCatalogue.InfoDict.ContainsKey(lKey), lField.Name)
            Assert.Equal(lKey, lCatalogue.GetInfo(lKey).KeyUid)
        Next
    End Sub

    <Fact>
    Public Sub EveryOrderParameterOfTheSecondGenerationIsFoundUnderItsGroupAndId()
        Dim lCatalogue As New TORDParameterDescription2Type
        Dim lDomain As New Guid(BrinoDex.DomainInfo.DomainUid)
        ' Each enum in the PARPA namespace lists the parameter ids of one group.
        For Each lEnum As Type In GetType(TORDParameterDescription2Type).Assembly.GetTypes().Where(Function(t) t.IsEnum AndAlso t.Namespace = "BrinoDex.ENUMS.PAR.ORD.PARPA")
            For Each lMember As [Enum] In [Enum].GetValues(lEnum)
                Dim lId As Long = Convert.ToInt64(lMember)
                ' The group id is the member's value rounded down to a whole thousand by integer
                ' division: an id of 3005 gives (3005 \ 1000) * 1000 = 3000.
                Dim lInfo = lCatalogue.GetInfo(lDomain, (lId \ 1000) * 1000, lId)
                Assert.Equal(BrinoDex.ENUMS.EnumHelper.GetEnumDescription(lMember), lInfo.flxName)
                ' The overload that also takes the enum's full value list must give the same
                ' description as the single-value call.
                Assert.Equal(BrinoDex.ENUMS.EnumHelper.GetEnumDescription(lMember), BrinoDex.ENUMS.EnumHelper.GetEnumDescription([Enum].GetValues(lEnum), lMember))
                ' Each option is a value of its own.
                Assert.Equal(lInfo.flxTPARParameterOptionCollObs.Count, lInfo.flxTPARParameterOptionCollObs.Select(Function(o) o.flxValueObject).Distinct().Count())
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryOrderErrorKeyHasItsText()
        Dim lErrors As New BrinoDex.TORDErrorHandling.ErrorDescription
        ' Every type under a BrinoDex.TORDErrorHandling sub-namespace is read as a holder of error
        ' keys. Each public field value must lead to an entry with a non-empty description.
        For Each lClass As Type In GetType(TORDParameterDescriptionType).Assembly.GetTypes().Where(Function(t) t.Namespace IsNot Nothing AndAlso t.Namespace.StartsWith("BrinoDex.TORDErrorHandling."))
            For Each lField As Reflection.FieldInfo In lClass.GetFields()
                Assert.False(String.IsNullOrEmpty(lErrors.ErrorHandlerDict(CStr(lField.GetValue(Nothing))).ErrorDescription), lClass.Name & "." & lField.Name)
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryOrderPropertyStandsUnderTheGroupAndIdItsKeyNames()
        Dim lCatalogue As New TORDPropertyDescriptionType
        For Each lInfo As NorvaTo.TYPES.ADMINISTRATION.TPRPPropertyInfoType In lCatalogue.PropertyHandlerDict.Values
            ' Each key is split on "|". Part 1 is both a PRPGR member name and the name of the
            ' PRPPR enum that holds that group's property ids, and part 2 is the member in that
            ' enum.
            Dim lKey() As String = lInfo.Key.Split("|"c)
            ' GetType gives Nothing when no enum of that name exists, and then the Enum.Parse call
            ' below fails.
            Dim lMembers As Type = GetType(TORDPropertyDescriptionType).Assembly.GetType("BrinoDex.ENUMS.PRP.ORD.PRPPR." & lKey(1))
            Assert.Equal(lInfo.GroupId, CLng([Enum].Parse(GetType(BrinoDex.ENUMS.PRP.ORD.PRPGR), lKey(1))))
            Assert.Equal(lInfo.Id, CLng([Enum].Parse(lMembers, lKey(2))))
            ' Looking the entry up again by "ORD", group and id must lead back to the same key.
            Assert.Equal(lInfo.KeyUid, lCatalogue.GetInfoByGroupIdAndPropertyId("ORD", lInfo.GroupId, lInfo.Id).KeyUid)
        Next
    End Sub

End Class
