Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELRELAT00Coll struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRELAT00CollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; test for Nothing before iterating items.
        ''' </summary>
        Public TRELRELAT00StructColl() As TRELRELAT00Struct
    End Structure
End Namespace
