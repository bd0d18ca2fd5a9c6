' Wraps a PDF viewer and a stream in a CustomSaveCommand, built once in the constructor, and
' exposes it through a property that raises PropertyChanged when assigned.
Imports System.ComponentModel
Imports System.IO
Imports Telerik.Windows.Controls

Namespace Commands
    Public Class CustomCommands
        Implements INotifyPropertyChanged

        Private ReadOnly pvStream As Stream
        Private pvSaveCommand As CustomSaveCommand
        Public Property SaveCommand As CustomSaveCommand
            Get
                Return pvSaveCommand
            End Get
            Private Set(ByVal value As CustomSaveCommand)
                pvSaveCommand = value
                ' The string must match the property name exactly, or bound listeners will not
                ' refresh.
                Call NotifyPropertyChanged("SaveCommand")
            End Set
        End Property

        Sub New(ByVal pViewer As RadPdfViewer, ByRef pStream As Stream)
            ' The stream is stored once in a read-only field, so reassigning the caller's variable
            ' afterwards does not reach pvStream.
            pvStream = pStream
            SaveCommand = New CustomSaveCommand(pViewer, pvStream)
        End Sub

#Region "NotifyPropertyChanged"
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
#End Region

#Region "NotifyPropertyChanged"
        Protected Sub NotifyPropertyChanged(ByVal info As String)
            ' RaiseEvent does nothing when no handler is attached.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub
#End Region

    End Class
End Namespace
