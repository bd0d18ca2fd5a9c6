' Serializable extension classes for the BASE TINVCUSUP item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVCUSUPExt
    Inherits BASE.TINVCUSUPBase


  End Class

  <Serializable()>
  Public Class TINVCUSUPCollExt
    Inherits BASE.TINVCUSUPCollBase


  End Class

  <Serializable()>
  Public Class TINVCUSUPCollObsExt
    Inherits BASE.TINVCUSUPCollObsBase

  End Class

End Namespace
