' Serializable extension of TARTSTATSBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTSTATSExt
    Inherits TARTSTATSBase

  End Class
End Namespace
