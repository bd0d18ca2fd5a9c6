' Two serializable wrappers with the same fields, a TGLBReturn result and a TINVEXPFSStruct array.
' The first is marked Obsolete as a warning rather than an error, and BC40000 warnings are
' suppressed around it.
Namespace STRUCT
#Disable Warning BC40000
  <Serializable()> _
  <Obsolete("A newer version V1 of this STRUCTCOLL is available.", False)>
  Public Structure TINVEXPFSStructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVEXPFSStructColl() As TINVEXPFSStruct
  End Structure
#Enable Warning BC40000

  <Serializable()> _
  Public Structure TINVEXPFSCollStruct_V1
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVEXPFSStructColl() As TINVEXPFSStruct
  End Structure
End Namespace
