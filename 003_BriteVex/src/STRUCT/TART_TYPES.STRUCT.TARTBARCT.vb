' Serializable pair of a TGLBReturnStruct and a TARTBARCTStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTBARCTStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public l() As TARTBARCTStruct
    End Structure
End Namespace
