Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELDOCARCOLLStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELDOCARCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; test for Nothing before reading its length.
        ''' </summary>
        Public TRELDOCARStructColl() As TRELDOCARStruct
    End Structure
End Namespace
