' Serializable extension of TARTRELLGCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTRELLGCollExt
    Inherits TARTRELLGCollBase


  End Class
End Namespace
