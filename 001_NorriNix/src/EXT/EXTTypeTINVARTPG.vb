' Serializable extension classes for the BASE TINVARTPG item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVARTPGExt
    Inherits BASE.TINVARTPGBase

  End Class

  <Serializable()>
  Public Class TINVARTPGCollExt
    Inherits BASE.TINVARTPGCollBase

  End Class

  <Serializable()>
  Public Class TINVARTPGCollObsExt
    Inherits BASE.TINVARTPGCollObsBase

  End Class

End Namespace
