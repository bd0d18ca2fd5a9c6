' Serializable wrapper of a TGLBReturn result and a TINVINVDT2Struct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVINVDT2CollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVINVDT2StructColl() As TINVINVDT2Struct
  End Structure
End Namespace
