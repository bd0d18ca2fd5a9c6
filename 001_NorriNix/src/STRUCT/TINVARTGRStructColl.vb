' Serializable wrapper that pairs a TGLBReturn result with a TINVARTGRStruct array.
Namespace STRUCT

  <Serializable()> _
  Public Structure TINVARTGRStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVARTGRStructColl() As TINVARTGRStruct
  End Structure
End Namespace
