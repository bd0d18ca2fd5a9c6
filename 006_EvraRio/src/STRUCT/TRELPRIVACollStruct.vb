Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRIVAColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRIVACollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new structure; guard before looping over the items.
        ''' </summary>
        Public TRELPRIVAStructColl() As TRELPRIVAStruct
    End Structure
End Namespace
