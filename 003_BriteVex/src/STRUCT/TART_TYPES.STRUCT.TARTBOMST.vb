' Serializable pair of a TGLBReturnStruct and a TARTBOMSTStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTBOMSTStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public m() As TARTBOMSTStruct
    End Structure

End Namespace
