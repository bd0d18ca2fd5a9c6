' Serializable wrapper of a TGLBReturn result and a TINVCUSUPStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVCUSUPCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVCUSUPStructColl() As TINVCUSUPStruct
  End Structure
End Namespace
