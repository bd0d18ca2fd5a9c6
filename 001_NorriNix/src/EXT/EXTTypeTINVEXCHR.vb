' Serializable extension classes for the BASE TINVEXCHR item, collection and observable
' collection; none of them adds a member.
Namespace EXT

  <Serializable()>
  Public Class TINVEXCHRExt
    Inherits BASE.TINVEXCHRBase


  End Class

  <Serializable()>
  Public Class TINVEXCHRCollExt
    Inherits BASE.TINVEXCHRCollBase

  End Class

  <Serializable()>
  Public Class TINVEXCHRCollObsExt
    Inherits BASE.TINVEXCHRCollObsBase

  End Class

End Namespace
