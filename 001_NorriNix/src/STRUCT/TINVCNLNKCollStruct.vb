' Serializable wrapper of a TGLBReturn result and a TINVCNLNKStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVCNLNKCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVCNLNKStructColl() As TINVCNLNKStruct
  End Structure
End Namespace
