' Serializable wrapper of a TGLBReturn result and a TINVEXPITStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVEXPITCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVEXPITStructColl() As TINVEXPITStruct
  End Structure
End Namespace
