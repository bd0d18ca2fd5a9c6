' Serializable extension of TARTREPEPCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPEPCollObsExt
    Inherits TARTREPEPCollObsBase

  End Class
End Namespace
