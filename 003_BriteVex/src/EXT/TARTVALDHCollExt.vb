' Serializable extension of TARTVALDHCollBase; it adds no members of its own.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

    <Serializable()> _
    Public Class TARTVALDHCollExt
        Inherits TARTVALDHCollBase


    End Class
End Namespace
