Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCCODE00CollStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCCODE00CollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing by default in a structure; guard before iterating the items.
        ''' </summary>
        Public TRELCCODE00StructColl() As TRELCCODE00Struct
    End Structure
End Namespace
