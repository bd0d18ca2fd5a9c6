' Serializable wrapper of a TGLBReturn result and a TINVCURCD00Struct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVCURCD00StructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVCURCD00StructColl() As TINVCURCD00Struct
  End Structure
End Namespace
