' Describes one mail attachment by display name, file path, optional stream and byte size, and
' raises a change notice on each set. The constructor calls Clear, so a new instance has empty
' strings, no stream and a size of 0.
Imports WellaVan
Imports System.IO

Namespace TYPES
Public Class TBASMailAttachmentType
    Inherits GLBTypeBase

    Private pvDisplayName As String
    Public Property DisplayName As String
        Get
            Return pvDisplayName
        End Get

        Set(value As String)

            pvDisplayName = value
            NotifyPropertyChanged("DisplayName")

        End Set
    End Property

    Private pvAttachmentFile As String
    Public Property AttachmentFile As String
        Get
            Return pvAttachmentFile
        End Get

        Set(value As String)

            pvAttachmentFile = value
            NotifyPropertyChanged("AttachmentFile")

        End Set
    End Property

    Private pvAttachmentStream As System.IO.Stream
    Public Property AttachmentStream As System.IO.Stream
        Get
            Return pvAttachmentStream
        End Get

        Set(value As System.IO.Stream)

            pvAttachmentStream = value
            NotifyPropertyChanged("AttachmentStream")

        End Set
    End Property

    Private pvSize As Long
    Public Property Size As Long
        Get
            Return pvSize
        End Get

        Set(value As Long)

            pvSize = value
            NotifyPropertyChanged("Size")
            ' SizeInKb is derived from Size, so its notice is raised here too.
            NotifyPropertyChanged("SizeInKb")
        End Set
    End Property

    Public ReadOnly Property SizeInKb As String
        Get
            ' Divides bytes by 1024 and rounds with CLng, halves to even. For example, 1536 gives
            ' "2 KB", 2560 gives "2 KB" and 500 gives "0 KB".
            Return $"{CLng(pvSize / 1024)} KB"
        End Get
    End Property

    Public Sub New()

        Clear()

    End Sub

    Public Overrides Sub Clear()

        DisplayName = String.Empty
        AttachmentFile = String.Empty
        AttachmentStream = Nothing
        Size = 0

    End Sub

End Class
End Namespace
