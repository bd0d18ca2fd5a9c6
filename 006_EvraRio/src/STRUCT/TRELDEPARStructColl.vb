Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELDEPARStructColl struct.
    ''' </summary>
    <Serializable()> Public Structure TRELDEPARStructColl
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; check before iterating the departments.
        ''' </summary>
        Public TRELDEPARStructColl() As TRELDEPARStruct
    End Structure
End Namespace
