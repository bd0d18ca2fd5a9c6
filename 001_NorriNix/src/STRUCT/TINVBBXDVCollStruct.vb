' Serializable wrapper of a TGLBReturn result and a TINVBBXDVStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVBBXDVCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVBBXDVStructColl() As TINVBBXDVStruct
  End Structure
End Namespace
