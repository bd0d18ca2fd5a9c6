' Describes a failed import for display. Header and Text are shown, and IsVisible turns Header
' into a WPF Visibility. Setting Header also announces IsVisible, because that value is derived
' and not stored.
Imports WellaVan

Namespace TYPES
Public Class TImportFailedInfoType
    Inherits GLBTypeBase

    Private pvHeader As String
    Public Property Header() As String
        Get
            Return pvHeader
        End Get
        Set(ByVal value As String)
            pvHeader = value
            NotifyPropertyChanged("Header")
            NotifyPropertyChanged("IsVisible")
        End Set
    End Property

    Private pvText As String
    Public Property Text() As String
        Get
            Return pvText
        End Get
        Set(ByVal value As String)
            pvText = value
            NotifyPropertyChanged("Text")
        End Set
    End Property

    Public ReadOnly Property IsVisible() As Windows.Visibility
        Get
            Dim _retVal As Windows.Visibility = Windows.Visibility.Collapsed
            ' Only an empty Header collapses the panel. A Header of "Error" gives Visible. A
            ' Header of Nothing also compares equal to String.Empty in Visual Basic, so it
            ' collapses too.
            If (Header <> String.Empty) Then
                _retVal = Windows.Visibility.Visible
            End If
            Return _retVal
        End Get
    End Property

    Private pvFilePathFailed As String
    Public Property FilePathFailed() As String
        Get
            Return pvFilePathFailed
        End Get
        Set(ByVal value As String)
            ' Unlike the other setters, this one raises no change notice, so bindings on
            ' FilePathFailed do not refresh when it changes.
            pvFilePathFailed = value
        End Set
    End Property

    Public Overrides Sub Clear()
        FilePathFailed = String.Empty
        Header = String.Empty
        Text = String.Empty
    End Sub
End Class
End Namespace
