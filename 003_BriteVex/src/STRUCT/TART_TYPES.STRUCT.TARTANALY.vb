' Serializable pair of a TGLBReturnStruct and a TARTANALYStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT


    <Serializable()> _
    Public Structure TARTANALYCollStruct
        Public TGLBReturn As TGLBReturnStruct
        Public TARTANALYStructColl() As TARTANALYStruct
    End Structure

End Namespace
