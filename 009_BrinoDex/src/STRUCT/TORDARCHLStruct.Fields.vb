' Declares the serializable data half of a partial structure; its Long, Integer and String
' auto-properties start at zero or Nothing until set.
Namespace STRUCT
    <Serializable()>
    Partial Public Structure TORDARCHLStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldTBL_ORDORDTY As Long
        Public Property fldCategoryId As Long
        Public Property fldMinOrderId As Long
        Public Property fldMaxOrderId As Long
        Public Property fldYear As Integer
        Public Property fldDummy10 As String
    End Structure
End Namespace
