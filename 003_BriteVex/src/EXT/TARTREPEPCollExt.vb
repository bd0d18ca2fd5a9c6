' Serializable extension of TARTREPEPCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPEPCollExt
    Inherits TARTREPEPCollBase

  End Class
End Namespace
