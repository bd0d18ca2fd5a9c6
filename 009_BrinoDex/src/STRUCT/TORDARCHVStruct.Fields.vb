' Serializable data half of a partial structure that pairs an embedded return field with category,
' order and year auto-properties.
Namespace STRUCT
    <Serializable()>
    Partial Public Structure TORDARCHVStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldYear As Integer
        Public Property fldDummy10 As String
    End Structure
End Namespace
