' Pairs TGLBReturn with a TORDLINHDStruct array that starts as Nothing.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDLINHDCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDLINHDStructColl() As TORDLINHDStruct

    End Structure
End Namespace
