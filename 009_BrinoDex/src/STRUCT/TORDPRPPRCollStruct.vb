' Pairs TGLBReturn with a TORDPRPPRStruct array that stays Nothing until set.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPRPPRCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPRPPRStructColl() As TORDPRPPRStruct

    End Structure
End Namespace
