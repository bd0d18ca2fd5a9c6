' Serializable pair of a TGLBReturnStruct and a TARTBOMCOStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT
    <Serializable()> _
    Public Structure TARTBOMCOCollStruct
        Public TGLBReturn As TGLBReturnStruct
        Public TARTBOMCOStructColl() As TARTBOMCOStruct
    End Structure

End Namespace
