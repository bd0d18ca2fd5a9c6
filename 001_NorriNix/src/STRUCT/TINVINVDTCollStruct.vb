' Serializable wrapper of a TGLBReturn result and a TINVINVDTStruct array.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVINVDTCollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVINVDTStructColl() As TINVINVDTStruct
  End Structure
End Namespace
