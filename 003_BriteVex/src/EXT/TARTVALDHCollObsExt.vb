' Serializable extension of TARTVALDHCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTVALDHCollObsExt
    Inherits TARTVALDHCollObsBase

  End Class
End Namespace
