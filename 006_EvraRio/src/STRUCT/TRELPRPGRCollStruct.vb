Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPGRColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPGRCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default in a structure; check before iterating its items.
        ''' </summary>
        Public TRELPRPGRStructColl() As NorvaTo.STRUCT.TPRPPRPGRStruct
    End Structure
End Namespace
