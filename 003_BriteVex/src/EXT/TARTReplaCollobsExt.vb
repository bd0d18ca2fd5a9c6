' Serializable extension of TARTREPLACollObsBase; all of its behavior is inherited.
Imports BriteVex.BASE

Namespace EXT
  <Serializable()> _
  Public Class TARTReplaCollobsExt
    Inherits TARTREPLACollObsBase

  End Class
End Namespace
