' Serializable extension of TARTSALESCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSALESCollObsExt
    Inherits TARTSALESCollObsBase


  End Class
End Namespace
