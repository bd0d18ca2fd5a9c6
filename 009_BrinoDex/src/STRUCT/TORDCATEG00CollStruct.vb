' Pairs TGLBReturn with TORDCATEG00Struct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCATEG00CollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCATEG00StructColl() As TORDCATEG00Struct

    End Structure
End Namespace
