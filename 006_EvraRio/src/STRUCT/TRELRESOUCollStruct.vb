Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELRESOUColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRESOUCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default; guard against Nothing before looping over items.
        ''' </summary>
        Public TRELRESOUStructColl() As TRELRESOUStruct
    End Structure
End Namespace
