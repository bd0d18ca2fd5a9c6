' Serializable extension classes for the BASE TINVBBXHD item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVBBXHDExt
    Inherits BASE.TINVBBXHDBase


  End Class

  <Serializable()>
  Public Class TINVBBXHDCollExt
    Inherits BASE.TINVBBXHDCollBase


  End Class

  <Serializable()>
  Public Class TINVBBXHDCollObsExt
    Inherits BASE.TINVBBXHDCollObsBase

  End Class

End Namespace
