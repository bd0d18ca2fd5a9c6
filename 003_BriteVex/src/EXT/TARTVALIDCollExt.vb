' Serializable extension of TARTVALIDCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTVALIDCollExt
    Inherits TARTVALIDCollBase


  End Class
End Namespace
