' Serializable extension of TARTSALESCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSALESCollExt
    Inherits TARTSALESCollBase


  End Class
End Namespace
