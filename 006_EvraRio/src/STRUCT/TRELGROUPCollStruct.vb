Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELGROUPCollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELGROUPCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; test for Nothing before iterating the groups.
        ''' </summary>
        Public TRELGROUPStructColl() As TRELGROUPStruct
    End Structure
End Namespace
