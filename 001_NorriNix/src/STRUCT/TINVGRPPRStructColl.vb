' Serializable wrapper of a TGLBReturn result and a TINVGRPPRStruct array.
Namespace STRUCT

  <Serializable()> _
       Public Structure TINVGRPPRStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVGRPPRStructColl() As TINVGRPPRStruct
  End Structure

End Namespace
