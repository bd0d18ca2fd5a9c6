Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCATASCollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCATASCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default; check it before looping over the items.
        ''' </summary>
        Public TRELCATASStructColl() As TRELCATASStruct
    End Structure
End Namespace
