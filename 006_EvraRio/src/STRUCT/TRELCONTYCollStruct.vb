Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCONTYCollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCONTYCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; check before looping over the contact types.
        ''' </summary>
        Public TRELCONTYStructColl() As TRELCONTYStruct
    End Structure
End Namespace
