' Serializable extension of TARTPURPRCollObsBase; all of its behavior is inherited.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT
  
    <Serializable()> _
    Public Class TARTPURPRCollObsExt
        Inherits TARTPURPRCollObsBase

    End Class
End Namespace
