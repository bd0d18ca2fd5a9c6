' Serializable extension classes for the BASE TINVARTGR item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVARTGRExt
    Inherits BASE.TINVARTGRBase

  End Class

  <Serializable()>
  Public Class TINVARTGRCollExt
    Inherits BASE.TINVARTGRCollBase

  End Class

  <Serializable()>
  Public Class TINVARTGRCollObsExt
    Inherits BASE.TINVARTGRCollObsBase

  End Class

End Namespace
