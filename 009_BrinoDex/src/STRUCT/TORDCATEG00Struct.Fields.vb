' Serializable data half of a partial structure that holds an id, a description and two Short
' values alongside an embedded return field.
Namespace STRUCT
    <Serializable()>
    Partial Public Structure TORDCATEG00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldDescription As String
        Public Property fldReserved As Short
        Public Property fldSelectable As Short
        Public Property fldDummy20 As String
    End Structure
End Namespace
