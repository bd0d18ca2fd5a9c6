' Serializable extension of TARTREPLICollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPLICollExt
    Inherits TARTREPLICollBase


  End Class
End Namespace
