' Holds a language code and a description text as a WellaVan base type, together with a plain
' collection of such entries. Both strings start empty, and Clear resets them through the setters,
' so each reset also calls NotifyPropertyChanged.
Imports System.Collections.ObjectModel

Public Class DescriptionColl
    Inherits Collection(Of TBASDescriptionColl)

End Class
Public Class TBASDescriptionColl
    Inherits WellaVan.GLBTypeBase

    Private pvLaguageCd As String
    Private pvDescription As String

    Sub New()
        pvLaguageCd = String.Empty
        pvDescription = String.Empty
    End Sub

    Public Property LanguageCd() As String
        Get
            Return pvLaguageCd
        End Get
        Set(ByVal value As String)
            pvLaguageCd = value
            NotifyPropertyChanged("LanguageCd")
        End Set
    End Property


    Public Overrides Property Description() As String
        Get
            Return pvDescription
        End Get
        Set(ByVal value As String)
            pvDescription = value
            NotifyPropertyChanged("Description")
        End Set
    End Property

    ''' <summary>
    ''' Clear this object
    ''' </summary>
    Public Overrides Sub Clear()
        ' Going through the properties rather than the fields makes Clear report both LanguageCd
        ' and Description as changed.
        LanguageCd = String.Empty
        Description = String.Empty
    End Sub

End Class
