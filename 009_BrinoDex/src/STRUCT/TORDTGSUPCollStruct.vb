' Pairs TGLBReturn with TORDTGSUPStruct items; copies of the structure share one array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDTGSUPCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDTGSUPStructColl() As TORDTGSUPStruct

    End Structure
End Namespace
