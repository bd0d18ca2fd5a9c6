' Holds a TGLBReturnStruct beside a TORDARCHLStruct array that stays Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDARCHLCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDARCHLStructColl() As TORDARCHLStruct

    End Structure
End Namespace
