' Represents one selectable image choice: an ImageSource plus a selection flag. Both raise change
' notifications, so a bound list can show which image is chosen. Clear deselects and drops the
' image through the setters, so bindings see both changes.
Imports WellaVan
Imports System.Windows.Media

Namespace Types
    Public Class TPredefinedIco
        Inherits GLBTypeBase

        Private pvIsSelected As Boolean
        Private pvImageSource As ImageSource

#Region " Properties "
        Public Property IsSelected As Boolean
            Get
                Return pvIsSelected
            End Get
            Set(value As Boolean)
                pvIsSelected = value
                NotifyPropertyChanged("IsSelected")
            End Set
        End Property

        Public Property ImageSource As ImageSource
            Get
                Return pvImageSource
            End Get
            Set(value As ImageSource)
                pvImageSource = value
                NotifyPropertyChanged("ImageSource")
            End Set
        End Property
#End Region

#Region " GLBClassBase "
        Public Overrides Sub Clear()
            IsSelected = False
            ImageSource = Nothing
        End Sub
#End Region

    End Class
End Namespace
