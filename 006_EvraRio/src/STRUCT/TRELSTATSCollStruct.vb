Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELSTATSColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELSTATSCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new structure; test for Nothing before reading Length.
        ''' </summary>
        Public TRELSTATSStructColl() As TRELSTATSStruct
    End Structure
End Namespace
