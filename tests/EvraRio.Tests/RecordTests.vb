Imports EvraRio.EXT
Imports EvraRio.STRUCT
Imports Xunit

Public Class RecordTests

    <Fact>
    Public Sub CompanyKeepsItsIbanThroughTextCloneAndStruct()
        ' Each record is checked through its text form, its deep clone, the versioned struct and
        ' the Thrift fill, with the IBAN split into a country part and an account part.
        Dim lCompa As New TRELCompaExt With {.fldId = 12, .fldName = "Acme", .fldFlagSet1 = 3, .fldIban = "BE68539007547034"}
        ' IbanCountry reads the first two characters of fldIban and IbanAccount reads the rest.
        Assert.Equal("BE", lCompa.IbanCountry)
        Assert.Equal("68539007547034", lCompa.IbanAccount)

        ' Setting IbanAccount rewrites fldIban and keeps the country prefix. The deserialized copy
        ' below shows the combined value.
        lCompa.IbanAccount = "71096123456769"
        Dim lBack As TRELCompaExt = New TRELCompaExt().Deserialize(lCompa.Serialize())
        Assert.Equal("BE71096123456769", lBack.fldIban)
        Assert.Equal("71096123456769", lBack.IbanAccount)
        ' The clone is compared through its serialized text, so this checks exactly the fields
        ' that Serialize writes.
        Assert.Equal(lCompa.Serialize(), lCompa.DeepClone().Serialize())

        ' The versioned struct carries the combined IBAN in one field, not the two parts.
        Dim lStruct As TRELCOMPAStruct_V1 = lCompa.FillStruct_V1()
        Assert.Equal("BE71096123456769", lStruct.fldIban)
        lBack = New TRELCompaExt
        lBack.FillType_V1(lStruct)
        Assert.Equal(lCompa.Serialize(), lBack.Serialize())

        ' The Thrift fill takes the struct as Object and fills the instance it is handed, so the
        ' caller must create the right struct type first.
        Dim lThrift As Object = New TRELCOMPAStruct_V1
        lCompa.FillStructThrift_V1(lThrift)
        Assert.Equal("BE71096123456769", CType(lThrift, TRELCOMPAStruct_V1).fldIban)
    End Sub

    <Fact>
    Public Sub ContactAndEmployeeCollectionsRoundTrip()
        Dim lContacts As New TRELContaCollExt
        lContacts.Add(New TRELContaExt With {.fldContactId = 5, .fldPointerTable = "RELCOMPA", .fldValue = "info@acme.test"})
        ' The second contact sets a type id but no pointer table, while the first does the
        ' reverse, so the text form must carry each field when it is left unset.
        lContacts.Add(New TRELContaExt With {.fldContactId = 6, .fldTbl_CONTY_ID0 = 2, .fldValue = "+32 3 000"})
        Dim lContactsBack As TRELContaCollExt = New TRELContaCollExt().Deserialize(lContacts.Serialize())
        Assert.Equal(2, lContactsBack.Count)
        Assert.Equal(lContacts.Serialize(), lContactsBack.Serialize())

        Dim lEmployees As New TRELEmploCollExt
        lEmployees.Add(New TRELEmploExt With {.fldId = 1, .fldName = "Ann", .fldBirthdayDt = New Date(1980, 2, 3)})
        ' The second employee has no birthday, so the default date must also survive the text
        ' round trip without error.
        lEmployees.Add(New TRELEmploExt With {.fldId = 2, .fldName = "Bob"})
        Dim lEmployeesBack As TRELEmploCollExt = New TRELEmploCollExt().Deserialize(lEmployees.Serialize())
        Assert.Equal(2, lEmployeesBack.Count)
        Assert.Equal(New Date(1980, 2, 3), lEmployeesBack(0).fldBirthdayDt)
        Assert.Equal(lEmployees.Serialize(), lEmployeesBack.Serialize())

        Dim lPersons As New TRELPrivaCollExt
        ' An empty collection must serialize to text that deserializes back to an empty
        ' collection, not to one blank entry.
        Assert.Empty(New TRELPrivaCollExt().Deserialize(lPersons.Serialize()))
        lPersons.Add(New TRELPrivaExt With {.fldId = 7})
        ' ShallowClone returns a new list. Adding to the clone leaves the original with its single
        ' entry, although the entries themselves may be shared.
        Dim lPersonsClone = lPersons.ShallowClone()
        lPersonsClone.Add(New TRELPrivaExt With {.fldId = 8})
        Assert.Single(lPersons)
    End Sub

    <Fact>
    Public Sub PersonKeepsItsIbanPartsAndEmptyStructFields()
        Dim lPerson As New TRELPrivaExt With {.fldIban = "BE68539007547034"}
        ' A one-letter country is stored as given, not padded. fldIban becomes that letter
        ' followed by the account, while IbanAccount still returns the full 14-character account.
        lPerson.IbanCountry = "B"
        Assert.Equal("68539007547034", lPerson.IbanAccount)
        Assert.Equal("B68539007547034", lPerson.fldIban)

        lPerson = New TRELPrivaExt
        ' Only the id and the name are set in the struct. The other string fields come back as
        ' empty strings after the text round trip, not as Nothing.
        lPerson.FillType(New TRELPRIVAStruct With {.fldId = 4, .fldName = "Ann"})
        Dim lBack As TRELPrivaExt = New TRELPrivaExt().Deserialize(lPerson.Serialize())
        Assert.Equal(4, lBack.fldId)
        Assert.Equal("Ann", lBack.fldName)
        Assert.Equal("", lBack.fldCityName)
    End Sub

End Class
