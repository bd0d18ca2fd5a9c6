' Serializable extension of TARTREPEPBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTREPEPExt
    Inherits TARTREPEPBase

  End Class
End Namespace
