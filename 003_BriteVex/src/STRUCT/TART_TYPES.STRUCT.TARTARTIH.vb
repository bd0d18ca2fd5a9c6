' Serializable pair of a TGLBReturnStruct and a TARTARTIHStruct array, Nothing until assigned.
Imports WellaVan.STRUCT
Namespace STRUCT

    <Serializable()> _
    Public Structure TARTARTIHStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public h() As TARTARTIHStruct
    End Structure

End Namespace
