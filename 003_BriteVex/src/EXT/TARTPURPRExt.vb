' Serializable extension of TARTPURPRBase that declares nothing of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

    <Serializable()> _
    Public Class TARTPURPRExt
        Inherits TARTPURPRBase

    End Class
End Namespace
