' Serializable extension of TARTTRANSCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT
  <Serializable()> _
  Public Class TARTTransCollobsExt
    Inherits TARTTRANSCollObsBase


  End Class
End Namespace
