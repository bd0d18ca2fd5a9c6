Imports EvraRio.ENUMS
Imports EvraRio.TYPES
Imports Xunit

Public Class LineTests

    <Fact>
    Public Sub TopAccountLineIsReadBackFieldForField()
        ' The name holds a semicolon and an accented letter, so the test covers how the line
        ' treats the field separator and non-ASCII text.
        Dim lAccount As New RelationTopAccount With {.A_SoortDocument = RelationTopAccount.SoortDocument_Klantgegevens,
            .B_Klantnummer = "C001", .C_Klantnaam = "Café; Noord", .F_Geblokkeerd = RelationTopAccount.Geblokkeerd_Geblokkeerd,
            .X_Banknummer = "BE68539007547034", .AD_BedragKredietlimiet = 1500.5D, .AI_AanspreektitelBegunstigde = 2,
            .BK_Ondernemingsnummer = "0123456789", .BL_Banknummer1Bankcode = "GEBABEBB"}
        Dim lLine As String = lAccount.GenerateLine()
        ' The line has 65 fields separated by semicolons. The semicolon inside the name must not
        ' add a 66th field, so it cannot reach the line as it stands.
        Assert.Equal(65, lLine.Split(";"c).Length)

        Dim lBack As New RelationTopAccount
        ' ParseLine returns 0 when the line was read without error.
        Assert.Equal(0, lBack.ParseLine(lLine))
        ' The semicolon comes back as a space next to the existing space, giving two spaces, and
        ' the accented letter comes back as its plain ASCII letter.
        Assert.Equal("Cafe  Noord", lBack.C_Klantnaam)
        Assert.Equal(1500.5D, lBack.AD_BedragKredietlimiet)
        Assert.Equal(2, lBack.AI_AanspreektitelBegunstigde)
        Assert.Equal("GEBABEBB", lBack.BL_Banknummer1Bankcode)
        ' Generating again from the parsed record must give the very same line, so once the text
        ' is cleaned, parsing and generating undo each other.
        Assert.Equal(lLine, lBack.GenerateLine())
    End Sub

    <Fact>
    Public Sub EnumTextComesFromResources()
        Assert.Equal("Use address line 1 for the locations name (mandatory)",
                     EnumHelper.GetEnumDescription(TRELPARMapAddressLineEnum.AddressLine1))
        ' The overload that takes a list must give the same text as the single-value overload for
        ' the same member.
        Assert.Equal(EnumHelper.GetEnumDescription(TRELPARMapAddressLineEnum.AddressLine1),
                     EnumHelper.GetEnumDescription(New List(Of TRELPARMapAddressLineEnum), TRELPARMapAddressLineEnum.AddressLine1))
    End Sub

End Class
