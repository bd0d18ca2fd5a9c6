' Serializable value record with the same layout as the other lookup structures: a Long id, a
' description, two Short values and TGLBReturn.
Namespace STRUCT
    <Serializable> Public Structure TINVST00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldDescription As String
        Public Property fldReserved As Short
        Public Property fldSelectable As Short
        Public Property fldDummy20 As String
    End Structure
End Namespace
