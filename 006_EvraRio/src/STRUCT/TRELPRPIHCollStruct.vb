Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPIHColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPIHCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; test for Nothing before reading Length.
        ''' </summary>
        Public TRELPRPIHStructColl() As NorvaTo.STRUCT.TPRPPRPIHStruct
    End Structure
End Namespace
