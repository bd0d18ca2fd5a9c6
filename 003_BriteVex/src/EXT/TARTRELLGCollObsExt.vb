' Serializable extension of TARTRELLGCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTRELLGCollObsExt
    Inherits TARTRELLGCollObsBase

  End Class
End Namespace
