Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELRESGRColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRESGRCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; check for Nothing before reading any element.
        ''' </summary>
        Public TRELRESGRStructColl() As TRELRESGRStruct
    End Structure
End Namespace
