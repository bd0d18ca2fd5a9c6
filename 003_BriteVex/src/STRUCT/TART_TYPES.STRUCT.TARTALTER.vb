' Serializable pair of a TGLBReturnStruct and a TARTALTERStruct array, Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT

    <Serializable()> _
    Public Structure TARTALTERStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public d() As TARTALTERStruct
    End Structure

End Namespace
