' Serializable wrapper of a TGLBReturn result and a TINVINVHDStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVINVHDStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVINVHDStructColl() As TINVINVHDStruct
  End Structure
End Namespace
