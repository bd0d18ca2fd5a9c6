' Serializable wrapper of a TGLBReturn result and a TINVEXPLGStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVEXPLGCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVEXPLGStructColl() As TINVEXPLGStruct
  End Structure
End Namespace
