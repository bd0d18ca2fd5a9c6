Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPPRColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPPRCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new structure; test before iterating the property items.
        ''' </summary>
        Public TRELPRPPRStructColl() As TRELPRPPRStruct
    End Structure
End Namespace
