' Serializable extension of TARTTRANSCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTTransCollExt
    Inherits TARTTRANSCollBase


  End Class
End Namespace
