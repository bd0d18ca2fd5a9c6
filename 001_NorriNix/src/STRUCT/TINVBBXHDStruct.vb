' Serializable record pairing a numeric id and description with an endpoint string, alongside the
' TGLBReturn member.
Imports WellaVan.STRUCT

Namespace STRUCT

    <Serializable()> _
    Public Structure TINVBBXHDStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldId As Long
        Property fldDescription As String
        Property fldEndpoint As String
        Property fldDummy_50 As String
    End Structure


End Namespace
