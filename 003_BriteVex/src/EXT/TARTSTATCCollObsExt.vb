' Serializable extension of TARTSTATCCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTATCCollObsExt
    Inherits TARTSTATCCollObsBase

  End Class
End Namespace
