' Holds TGLBReturn and a TORDTGSGRStruct array that stays Nothing until set.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDTGSGRCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDTGSGRStructColl() As TORDTGSGRStruct

    End Structure
End Namespace
