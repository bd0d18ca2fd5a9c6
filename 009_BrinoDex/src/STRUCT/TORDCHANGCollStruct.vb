' Holds TGLBReturn and TORDCHANGStruct items; copies of the structure share the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCHANGCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCHANGStructColl() As TORDCHANGStruct

    End Structure
End Namespace
