' Pairs TGLBReturn with a TORDPBIPRStruct array that stays Nothing until set.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPBIPRCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPBIPRStructColl() As TORDPBIPRStruct

    End Structure
End Namespace
