Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCATEG00CollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCATEG00CollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; test before use, not only Length.
        ''' </summary>
        Public TRELCATEG00StructColl() As TRELCATEG00Struct
    End Structure
End Namespace
