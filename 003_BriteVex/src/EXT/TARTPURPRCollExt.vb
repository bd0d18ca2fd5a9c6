' Serializable extension of TARTPURPRCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT
  
    <Serializable()> _
    Public Class TARTPURPRCollExt
        Inherits TARTPURPRCollBase

    End Class
End Namespace
