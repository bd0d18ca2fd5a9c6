' Carries a header text and a list of dynamic rows for display, and IsVisible derives a WPF
' visibility from the header.
Imports System.Dynamic
Imports System.Windows

Imports WellaVan

Namespace TYPES
Public Class TImportPassedInfoType
    Inherits GLBTypeBase

    Private pvHeader As String
    Public Property Header() As String
        Get
            Return pvHeader
        End Get
        Set(ByVal value As String)
            pvHeader = value
            NotifyPropertyChanged()
            ' IsVisible depends on Header, so its change notice is raised here too.
            NotifyPropertyChanged("IsVisible")
        End Set
    End Property
    Private pvInfo As List(Of ExpandoObject)
    Public Property Info() As List(Of ExpandoObject)
        Get
            Return pvInfo
        End Get
        Set(ByVal value As List(Of ExpandoObject))
            pvInfo = value
            NotifyPropertyChanged("Info")
        End Set
    End Property
    Public ReadOnly Property IsVisible As Visibility
        Get
            Dim pvResult As Visibility = Visibility.Collapsed
            ' A Header of Nothing also compares equal to empty text in Visual Basic, so it leaves
            ' the result Collapsed.
            If Header <> String.Empty Then pvResult = Visibility.Visible
            Return pvResult
        End Get
    End Property

    Public Overrides Sub Clear()
        Info = New List(Of ExpandoObject)
        Header = String.Empty
    End Sub

End Class
End Namespace
