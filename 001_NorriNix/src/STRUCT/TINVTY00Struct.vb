' Serializable value record of a Long id, a description and two Short values, with the shared
' TGLBReturn status field as a public field.
Namespace STRUCT
    <Serializable> Public Structure TINVTY00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldDescription As String
        Public Property fldReserved As Short
        Public Property fldSelectable As Short
        Public Property fldDummy20 As String
    End Structure
End Namespace
