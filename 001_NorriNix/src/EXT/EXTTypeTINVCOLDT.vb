' Serializable extension classes for the BASE TINVCOLDT item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVCOLDTExt
    Inherits BASE.TINVCOLDTBase


  End Class

  <Serializable()>
  Public Class TINVCOLDTCollExt
    Inherits BASE.TINVCOLDTCollBase

  End Class

  <Serializable()>
  Public Class TINVCOLDTCollObsExt
    Inherits BASE.TINVCOLDTCollObsBase

  End Class

End Namespace
