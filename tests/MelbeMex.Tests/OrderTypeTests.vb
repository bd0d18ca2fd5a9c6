Imports MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.TYPES
Imports Xunit

''' <summary>
''' A row type fails when Clear leaves any writable property of its own set. The order property
''' catalogue is checked against its counts and a few known names.
''' </summary>
Public Class OrderTypeTests

    ''' <summary>Sets every own property to a distinct value, then checks Clear empties it.</summary>
    Private Shared Sub FillAndClear(pRecord As WellaVan.GLBTypeBase)
        ' The running index gives each property a different value, so a Clear that skips one
        ' cannot go unnoticed behind an equal default.
        Dim lIndex As Integer = 0
        ' DeclaredOnly limits the check to properties declared on the row type itself. Read-only
        ' properties are skipped because SetValue would fail on them.
        For Each lProperty In pRecord.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly).Where(Function(p) p.CanWrite)
            lIndex += 1
            ' Strings become "v1", "v2" and so on, and dates move forward one day per index. Any
            ' other type gets the index through Convert.ChangeType, which throws for a type it
            ' cannot convert.
            Dim lValue As Object = If(lProperty.PropertyType Is GetType(String), CObj("v" & lIndex),
                If(lProperty.PropertyType Is GetType(Date), CObj(#1/1/2024#.AddDays(lIndex)), Convert.ChangeType(lIndex, lProperty.PropertyType)))
            lProperty.SetValue(pRecord, lValue)
        Next
        pRecord.Clear()
        For Each lProperty In pRecord.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly).Where(Function(p) p.CanWrite)
            Dim lValue As Object = lProperty.GetValue(pRecord)
            ' A property passes when it is Nothing, an empty string, or a value type equal to its
            ' default from Activator.CreateInstance. The message names the type and the property
            ' that failed.
            Assert.True(lValue Is Nothing OrElse lValue.Equals(String.Empty) OrElse (lProperty.PropertyType.IsValueType AndAlso lValue.Equals(Activator.CreateInstance(lProperty.PropertyType))), pRecord.GetType().Name & "." & lProperty.Name)
        Next
    End Sub

    <Fact>
    Public Sub ExportAndLabelRowsOfEachKindAreCleared()
        ' Each row type goes through the same reflection check, so a new property on any of them
        ' is covered without changing the test.
        For Each lRow As WellaVan.GLBTypeBase In {New TAPINVExportFieldsSageUKType, New TAPINVExportFieldsRenleTorType, New TAPINVExportESType, New TAPINVExportCrashABSType,
                                                 New TAPINVExportCarflexType, New TAPINVExportICInvoicesUKType, New TAPINVExportClientInfoType, New TZebraPrinterType}
            FillAndClear(lRow)
        Next
    End Sub

    <Fact>
    Public Sub PreannouncementTakesTwoDetails()
        Dim lInvoice As New TAPPreannouncementRequestInvoiceType With {.InvoiceNumber = "INV-1"}
        lInvoice.TEIFInvoiceDetailCollObs.Add(New TAPPreannouncementRequestInvoiceDetailType With {.PartNumber = "P1", .QuantityOrdered = 2})
        lInvoice.TEIFInvoiceDetailCollObs.Add(New TAPPreannouncementRequestInvoiceDetailType With {.PartNumber = "P2", .QuantityOrdered = 3})
        ' The two quantities 2 and 3 add up to 5.
        Assert.Equal(5D, lInvoice.TEIFInvoiceDetailCollObs.Sum(Function(d) d.QuantityOrdered))
    End Sub

    <Fact>
    Public Sub OrderPropertyListFindsItsEntries()
        Dim lList As New TORDPropertyDescriptionType
        ' The catalogue holds 41 properties spread over 6 groups.
        Assert.Equal(41, lList.PropertyHandlerDict.Count)
        Assert.Equal(6, lList.PropertyGroupDict.Count)
        Assert.Equal("01 - Order Date", lList.GetInfo(TCDProperty.PL.ORD.WIUSEORDER.OrderDate).Name)
        ' The lookup by group code, group id and property id must reach an entry just as the
        ' lookup by constant does.
        Assert.Equal("02 - Original Article Gross Price", lList.GetInfoByGroupIdAndPropertyId("ORD", 300100, 300101).Name)
        Assert.Equal(NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.DateCust, lList.GetInfo(TCDProperty.PL.ORD.WIUSEORDER.OrderDate).DataType)
    End Sub

End Class
