Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPASColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPASCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; test for Nothing before reading any element.
        ''' </summary>
        Public TRELPRPASStructColl() As NorvaTo.STRUCT.TPRPPRPASStruct
    End Structure
End Namespace
