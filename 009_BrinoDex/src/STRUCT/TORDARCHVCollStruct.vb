' Pairs TGLBReturn with TORDARCHVStruct items; copies of the structure share one array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDARCHVCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDARCHVStructColl() As TORDARCHVStruct

    End Structure
End Namespace
