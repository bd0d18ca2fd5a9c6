' Serializable extension classes for the BASE TINVEXPIT item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVEXPITExt
    Inherits BASE.TINVEXPITBase

  End Class

  <Serializable()>
  Public Class TINVEXPITCollExt
    Inherits BASE.TINVEXPITCollBase

  End Class

  <Serializable()>
  Public Class TINVEXPITCollObsExt
    Inherits BASE.TINVEXPITCollObsBase

  End Class

End Namespace
