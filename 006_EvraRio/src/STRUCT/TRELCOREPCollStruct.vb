Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCOREPCollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCOREPCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default; guard against Nothing before reading any element.
        ''' </summary>
        Public TRELCOREPStructColl() As TRELCOREPStruct
    End Structure
End Namespace
