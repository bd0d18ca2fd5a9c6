Imports WellaVan.BASE
Imports Xunit

Public Class UIDASTests

    <Fact>
    Public Sub SerializeThenDeserializeGivesBackEveryFieldOfEachItem()
        Dim lRecord As New WellaVan.EXT.TGLBUIDASExt With {
            .fldSourceDomainUid = "{SRC}", .fldSourcePointerTable = "ARTIC", .fldSourcePointerCd = "A-1",
            .fldSourcePointerId = 11, .fldOwnerDomainUid = "{OWN}", .fldOwnerPointerTable = "RELCO",
            .fldOwnerPointerCd = "R-2", .fldOwnerPointerId = 22, .fldUID = Guid.NewGuid(), .fldStateCd = 3,
            .fldRemark = "remark"}
        Dim lColl As New TGLBUIDASCollBase From {lRecord, New WellaVan.EXT.TGLBUIDASExt With {.fldSourcePointerCd = "A-2", .fldUID = Guid.NewGuid()}}
        Dim lBack As TGLBUIDASCollBase = New TGLBUIDASCollBase().Deserialize(lColl.Serialize())
        Assert.Equal(2, lBack.Count)
        ' Reflection compares every public property of the base type whose name starts with "fld",
        ' so a newly added field is covered by this check without editing the test.
        For Each lProperty In GetType(TGLBUIDASBase).GetProperties().Where(Function(p) p.Name.StartsWith("fld"))
            Assert.Equal(lProperty.GetValue(lRecord), lProperty.GetValue(lBack(0)))
        Next
        ' The sparse second item is compared by its serialized text rather than field by field, so
        ' its defaulted fields must serialize identically after the round trip.
        Assert.Equal(lColl(1).Serialize(), lBack(1).Serialize())
        ' Asserts that a Nothing remark comes back as an empty string rather than Nothing.
        Assert.Equal("", New WellaVan.EXT.TGLBUIDASExt().Deserialize((New WellaVan.EXT.TGLBUIDASExt With {.fldRemark = Nothing}).Serialize()).fldRemark)
    End Sub

End Class
