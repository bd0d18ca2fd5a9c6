' Serializable wrapper of a TGLBReturn result and a TINVBBXHDStruct array.
Namespace STRUCT
  <Serializable()> _
 Public Structure TINVBBXHDCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVBBXHDStructColl() As TINVBBXHDStruct
  End Structure
End Namespace
