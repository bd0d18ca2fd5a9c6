' Serializable extension of TARTSTATCBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTSTATCExt
    Inherits TARTSTATCBase

  End Class
End Namespace
