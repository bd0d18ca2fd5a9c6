' Serializable wrapper of a TGLBReturn result and a TINVDOCTP00Struct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVDOCTP00StructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVDOCTP00StructColl() As TINVDOCTP00Struct
  End Structure
End Namespace
