Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCATMECollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCATMECollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; check for Nothing before reading any element.
        ''' </summary>
        Public TRELCATMEStructColl() As TRELCATMEStruct
    End Structure
End Namespace
