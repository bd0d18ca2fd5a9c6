' Serializable extension classes for the BASE TINVCNLNK item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVCNLNKExt
    Inherits BASE.TINVCNLNKBase


  End Class

  <Serializable()>
  Public Class TINVCNLNKCollExt
    Inherits BASE.TINVCNLNKCollBase

  End Class

  <Serializable()>
  Public Class TINVCNLNKCollObsExt
    Inherits BASE.TINVCNLNKCollObsBase

  End Class

End Namespace
