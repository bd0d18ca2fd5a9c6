' Carries one Code string for binding and raises a change notice when it is set. Clear resets it
' to an empty string.
Imports WellaVan

Namespace TYPES
Public Class TDeliveryTimeType
    Inherits GLBTypeBase

    Private pvCode As String
    Property Code() As String
        Get
            Return pvCode
        End Get
        Set(ByVal value As String)
            pvCode = value
            NotifyPropertyChanged("Code")
        End Set
    End Property

    Public Overrides Sub Clear()
        Code = String.Empty
    End Sub
End Class
End Namespace
