' Serializable extension of TARTREPLICollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPLICollObsExt
    Inherits TARTREPLICollObsBase

  End Class
End Namespace
