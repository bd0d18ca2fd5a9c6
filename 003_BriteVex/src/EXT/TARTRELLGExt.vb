' Serializable extension of TARTRELLGBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTRELLGExt
    Inherits TARTRELLGBase

  End Class
End Namespace
