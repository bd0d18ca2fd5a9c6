' Serializable value record pairing an id and a description with two Short values, plus
' TGLBReturn; numeric members default to zero when unset.
Namespace STRUCT
    <Serializable> Public Structure TINVVATCD00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldDescription As String
        Public Property fldReserved As Short
        Public Property fldSelectable As Short
        Public Property fldDummy20 As String
    End Structure
End Namespace
