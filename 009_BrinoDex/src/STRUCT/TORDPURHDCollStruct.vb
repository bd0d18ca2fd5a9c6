' Holds TGLBReturn beside a TORDPURHDStruct array that starts as Nothing.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPURHDCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPURHDStructColl() As TORDPURHDStruct

    End Structure
End Namespace
