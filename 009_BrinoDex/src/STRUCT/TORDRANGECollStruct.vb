' Holds TGLBReturn and a TORDRANGEStruct array that is Nothing until filled.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDRANGECollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDRANGEStructColl() As TORDRANGEStruct

    End Structure
End Namespace
