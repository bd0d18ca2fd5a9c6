' Serializable wrapper of a TGLBReturn result and a TINVLOGACStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVLOGACCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVLOGACStructColl() As TINVLOGACStruct
  End Structure
End Namespace
