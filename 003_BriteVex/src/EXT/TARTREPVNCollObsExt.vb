' Serializable extension of TARTREPVNCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPVNCollObsExt
    Inherits TARTREPVNCollObsBase

  End Class
End Namespace
