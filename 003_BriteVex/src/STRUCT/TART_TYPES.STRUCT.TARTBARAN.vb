' Serializable pair of a TGLBReturnStruct and a TARTBARANStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTBARANStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public k() As TARTBARANStruct
    End Structure
End Namespace
