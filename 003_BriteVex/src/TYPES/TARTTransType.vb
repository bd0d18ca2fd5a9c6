' Carries a single Type string for binding and raises a change notice when it is set. Clear resets
' it to an empty string.
Imports WellaVan

Namespace TYPES
Public Class TARTTransType
    Inherits GLBTypeBase

    Private pvType As String
    Property Type() As String
        Get
            Return pvType
        End Get
        Set(ByVal value As String)
            pvType = value
            NotifyPropertyChanged("Type")
        End Set
    End Property


    Public Overrides Sub Clear()
        Type = String.Empty
    End Sub
End Class
End Namespace
