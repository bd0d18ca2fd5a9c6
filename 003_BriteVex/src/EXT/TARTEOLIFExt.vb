' Extends the base entity with an import message that raises change notification when it is set.
Imports BriteVex.BASE

Namespace EXT
<Serializable()> Public Class TARTEOLIFExt
    Inherits TARTEOLIFBase

    Private pvflxImportMessage As String
    Public Property flxImportMessage() As String
        Get
            Return pvflxImportMessage
        End Get
        Set(ByVal Value As String)
            pvflxImportMessage = Value
            NotifyPropertyChanged("flxImportMessage")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Assigning through the property resets the message after the base state is cleared and
        ' also raises its change notification.
        flxImportMessage = String.Empty
    End Sub

    Public Overloads Overrides Function DeepClone() As TARTEOLIFExt
        Dim lvreturn As New TARTEOLIFExt

        lvreturn = MyBase.DeepClone
        ' The import message is copied onto the clone produced by the base before it is returned.
        lvreturn.flxImportMessage = flxImportMessage

        Return lvreturn
    End Function

End Class


End Namespace
