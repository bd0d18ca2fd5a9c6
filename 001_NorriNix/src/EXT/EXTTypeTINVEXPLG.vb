' Serializable extension classes for the BASE TINVEXPLG item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVEXPLGExt
    Inherits BASE.TINVEXPLGBase


  End Class

  <Serializable()>
  Public Class TINVEXPLGCollExt
    Inherits BASE.TINVEXPLGCollBase


  End Class

  <Serializable()>
  Public Class TINVEXPLGCollObsExt
    Inherits BASE.TINVEXPLGCollObsBase


  End Class

End Namespace
