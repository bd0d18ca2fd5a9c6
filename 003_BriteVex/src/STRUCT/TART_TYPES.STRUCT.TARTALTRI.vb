' Serializable pair of a TGLBReturnStruct and a TARTALTRIStruct array, Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable()> _
    Public Structure TARTALTRIStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public f() As TARTALTRIStruct
    End Structure

End Namespace
