' Email entry holding an address and a checked flag, both reported through change notifications.
' IsChecked only passes reads and writes through to the base class.
Imports System.Xml.Serialization
Imports WellaVan

Namespace TYPES
Public Class TBASEmailType
    Inherits GLBTypeBase


    Private pvEmail As String
    Public Property Email As String
        Get
            Return pvEmail
        End Get

        Set(value As String)

            pvEmail = value
            NotifyPropertyChanged("Email")

        End Set
    End Property

    Private pvIsSelected As String
    Public Overrides Property IsChecked As Boolean
        Get
            Return MyBase.IsChecked
        End Get

        Set(value As Boolean)

            MyBase.IsChecked = value

        End Set
    End Property


    ''' <summary>
    ''' Unchecks the entry and empties the address.
    ''' </summary>
    Public Overrides Sub Clear()

        IsChecked = False
        Email = String.Empty

    End Sub

End Class
End Namespace
