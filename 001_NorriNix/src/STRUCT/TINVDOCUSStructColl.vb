' Serializable wrapper of a TGLBReturn result and a TINVDOCUSStruct array.
Namespace STRUCT

  <Serializable()> _
 Public Structure TINVDOCUSStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVDOCUSStructColl() As TINVDOCUSStruct
  End Structure

End Namespace
