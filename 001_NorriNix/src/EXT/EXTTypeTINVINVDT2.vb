' Serializable extensions of the BASE TINVINVDT2 collection and observable collection, adding no
' members.
Namespace EXT

  <Serializable()>
  Public Class TINVINVDT2CollExt
    Inherits BASE.TINVINVDT2CollBase

  End Class

  <Serializable()>
  Public Class TINVINVDT2CollObsExt
    Inherits BASE.TINVINVDT2CollObsBase

  End Class

End Namespace
