' Serializable wrapper of a TGLBReturn result and a TINVCATPGStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVCATPGStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVCATPGStructColl() As TINVCATPGStruct
  End Structure
End Namespace
