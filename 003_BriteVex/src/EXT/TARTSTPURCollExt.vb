' Serializable extension of TARTSTPURCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTPURCollExt
    Inherits TARTSTPURCollBase


  End Class
End Namespace
