' Serializable wrapper that pairs a TGLBReturn result with a TINVARTPGStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVARTPGStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVARTPGStructColl() As TINVARTPGStruct
  End Structure
End Namespace
