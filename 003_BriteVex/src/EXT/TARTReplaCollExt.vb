' Serializable extension of TARTREPLACollBase that declares no members of its own.
Imports BriteVex.BASE
Namespace EXT
  <Serializable()> _
  Public Class TARTReplaCollExt
    Inherits TARTREPLACollBase

  End Class
End Namespace
