Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPBIPRColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPBIPRCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default; check for Nothing before reading its length.
        ''' </summary>
        Public TRELPBIPRStructColl() As TRELPBIPRStruct
    End Structure
End Namespace
