Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPLNColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPLNCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default; check for Nothing before reading any element.
        ''' </summary>
        Public TRELPRPLNStructColl() As NorvaTo.STRUCT.TPRPPRPLNStruct
    End Structure
End Namespace
