' Serializable extension of TARTVALDHBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT

  <Serializable()> _
  Public Class TARTVALDHExt
    Inherits TARTVALDHBase


  End Class
End Namespace
