' Serializable wrapper of a TGLBReturn result and an array of TINVINVHD2Struct_V1 elements.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVINVHD2CollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVINVHD2StructColl() As TINVINVHD2Struct_V1
  End Structure
End Namespace
