Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELBUFERCollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELBUFERCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new structure; test for Nothing before reading its length.
        ''' </summary>
        Public TRELBUFERStructColl() As TRELBUFERStruct
    End Structure
End Namespace
