' Serializable wrapper of a TGLBReturn result and a TINVEXCHRStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVEXCHRCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVEXCHRStructColl() As TINVEXCHRStruct
  End Structure
End Namespace
