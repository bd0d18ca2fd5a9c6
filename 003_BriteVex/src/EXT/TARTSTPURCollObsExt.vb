' Serializable extension of TARTSTPURCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTPURCollObsExt
    Inherits TARTSTPURCollObsBase

  End Class
End Namespace
