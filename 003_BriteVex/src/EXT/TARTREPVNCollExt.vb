' Serializable extension of TARTREPVNCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPVNCollExt
    Inherits TARTREPVNCollBase


  End Class
End Namespace
