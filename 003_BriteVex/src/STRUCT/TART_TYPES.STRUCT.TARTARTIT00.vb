' Serializable pair of a TGLBReturnStruct and a TARTARTIT00Struct array, Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT

    <Serializable()> _
    Public Structure TARTARTIT00StructColl
        Public TGLBReturn As TGLBReturnStruct
        Public i() As TARTARTIT00Struct
    End Structure

End Namespace
