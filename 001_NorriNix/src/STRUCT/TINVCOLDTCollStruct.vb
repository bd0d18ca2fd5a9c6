' Serializable wrapper of a TGLBReturn result and a TINVCOLDTStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVCOLDTCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVCOLDTStructColl() As TINVCOLDTStruct
  End Structure
End Namespace
