' Pairs TGLBReturn with a TORDCUSUPStruct array that stays Nothing until set.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCUSUPCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCUSUPStructColl() As TORDCUSUPStruct

    End Structure
End Namespace
