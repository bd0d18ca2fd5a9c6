' Holds TGLBReturn beside a TORDSAPULStruct array that stays Nothing until set.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDSAPULCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDSAPULStructColl() As TORDSAPULStruct

    End Structure
End Namespace
