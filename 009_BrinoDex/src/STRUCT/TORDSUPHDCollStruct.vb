' Holds TGLBReturn beside a TORDSUPHDStruct array that starts as Nothing.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDSUPHDCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDSUPHDStructColl() As TORDSUPHDStruct

    End Structure
End Namespace
