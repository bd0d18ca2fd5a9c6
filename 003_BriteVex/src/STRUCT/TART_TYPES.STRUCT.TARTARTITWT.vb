' Serializable pair of a TGLBReturnStruct and a TARTARTITWTStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTARTITWTStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public j() As TARTARTITWTStruct
    End Structure
End Namespace
