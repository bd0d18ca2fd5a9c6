Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCONTAStructColl struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCONTAStructColl
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new structure; test for Nothing before reading Length.
        ''' </summary>
        Public TRELCONTAStructColl() As TRELCONTAStruct
    End Structure
End Namespace
