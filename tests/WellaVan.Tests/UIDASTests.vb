Imports WellaVan.BASE
Imports Xunit

Public Class UIDASTests

    <Fact>
    Public Sub SerializeThenDeserializeGivesBackEveryField()
        Dim lRecord As New TGLBUIDASBase With {
            .fldSourceDomainUid = "{SRC}", .fldSourcePointerTable = "ARTIC", .fldSourcePointerCd = "A-1",
            .fldSourcePointerId = 11, .fldOwnerDomainUid = "{OWN}", .fldOwnerPointerTable = "RELCO",
            .fldOwnerPointerCd = "R-2", .fldOwnerPointerId = 22, .fldUID = Guid.NewGuid(), .fldStateCd = 3,
            .fldRemark = "remark"}
        Dim lBack As TGLBUIDASBase = New TGLBUIDASBase().Deserialize(lRecord.Serialize())
        For Each lProperty In GetType(TGLBUIDASBase).GetProperties().Where(Function(p) p.Name.StartsWith("fld"))
            Assert.Equal(lProperty.GetValue(lRecord), lProperty.GetValue(lBack))
        Next
    End Sub

    <Fact>
    Public Sub CollectionSerializeThenDeserializeGivesBackEachItem()
        Dim lColl As New TGLBUIDASCollBase
        For Each lCd In {"A-1", "A-2"}
            lColl.Add(New WellaVan.EXT.TGLBUIDASExt With {.fldSourcePointerCd = lCd, .fldUID = Guid.NewGuid()})
        Next
        Dim lBack As TGLBUIDASCollBase = New TGLBUIDASCollBase().Deserialize(lColl.Serialize())
        Assert.Equal(2, lBack.Count)
        For i = 0 To 1
            Assert.Equal(lColl(i).Serialize(), lBack(i).Serialize())
        Next
    End Sub

End Class
