' Serializable extension of TARTVALIDCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTVALIDCollObsExt
    Inherits TARTVALIDCollObsBase


  End Class
End Namespace
