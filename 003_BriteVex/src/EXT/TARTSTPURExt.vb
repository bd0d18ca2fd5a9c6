' Serializable extension of TARTSTPURBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTSTPURExt
    Inherits TARTSTPURBase

  End Class
End Namespace
