' Serializable extension of TARTSTATSCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTATSCollExt
    Inherits TARTSTATSCollBase


  End Class
End Namespace
