' Serializable value record of an id, a description and two Short values, carrying the shared
' TGLBReturn status field alongside them.
Namespace STRUCT
    <Serializable> Public Structure TINVINCMTY00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldDescription As String
        Public Property fldReserved As Short
        Public Property fldSelectable As Short
        Public Property fldDummy20 As String
    End Structure
End Namespace
