' Pairs TGLBReturn with TORDSUPGRStruct items; copies of the structure share the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDSUPGRCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDSUPGRStructColl() As TORDSUPGRStruct

    End Structure
End Namespace
