Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELRELAHColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRELAHCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default in a structure; guard before looping over items.
        ''' </summary>
        Public TRELRELAHStructColl() As TRELRELAHStruct
    End Structure
End Namespace
