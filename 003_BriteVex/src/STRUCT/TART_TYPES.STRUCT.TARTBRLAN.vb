' Serializable pair of a TGLBReturnStruct and a TARTBRLANStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTBRLANStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public n() As TARTBRLANStruct
    End Structure

End Namespace
