Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELENTERColllStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELENTERCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; guard before reading any element here.
        ''' </summary>
        Public TRELENTERStructColl() As TRELENTERStruct
    End Structure
End Namespace
