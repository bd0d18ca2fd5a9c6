Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELEMPLOColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELEMPLOCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default in a structure; check before looping over items.
        ''' </summary>
        Public TRELEMPLOStructColl() As TRELEMPLOStruct
    End Structure
End Namespace
