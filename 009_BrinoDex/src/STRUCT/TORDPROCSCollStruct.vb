' Pairs TGLBReturn with a TORDPROCSStruct array that starts as Nothing.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPROCSCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPROCSStructColl() As TORDPROCSStruct

    End Structure
End Namespace
