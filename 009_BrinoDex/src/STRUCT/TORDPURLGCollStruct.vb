' Pairs TGLBReturn with TORDPURLGStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPURLGCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPURLGStructColl() As TORDPURLGStruct

    End Structure
End Namespace
