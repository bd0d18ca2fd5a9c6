Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPVAColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPVACollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; check for Nothing before reading its length.
        ''' </summary>
        Public TRELPRPVAStructColl() As TRELPRPVAStruct
    End Structure
End Namespace
