' Pairs TGLBReturn with TORDREPLYStruct items; copies of the structure share one array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDREPLYCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDREPLYStructColl() As TORDREPLYStruct

    End Structure
End Namespace
