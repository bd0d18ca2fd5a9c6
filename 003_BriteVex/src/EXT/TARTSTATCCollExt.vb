' Serializable extension of TARTSTATCCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTATCCollExt
    Inherits TARTSTATCCollBase


  End Class
End Namespace
