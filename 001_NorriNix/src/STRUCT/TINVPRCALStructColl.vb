' Serializable wrapper of a TGLBReturn result and a TINVPRCALStruct array.
Namespace STRUCT

  <Serializable()> _
     Public Structure TINVPRCALStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVPRCALStructColl() As TINVPRCALStruct

  End Structure

End Namespace
