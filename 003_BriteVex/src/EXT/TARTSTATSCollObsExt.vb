' Serializable extension of TARTSTATSCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTSTATSCollObsExt
    Inherits TARTSTATSCollObsBase


  End Class
End Namespace
