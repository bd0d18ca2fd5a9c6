Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELVATCOColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELVATCOCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; check for Nothing before iterating the items.
        ''' </summary>
        Public TRELVATCOStructColl() As TRELVATCOStruct
    End Structure
End Namespace
