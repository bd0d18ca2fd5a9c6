' Serializable holder for one endpoint URI string that raises a property-changed notice through
' GLBTypeBase each time the value is assigned.
Imports WellaVan

Namespace TYPES
<Serializable>
Public Class TRELEndpointType
    Inherits GLBTypeBase

#Region " Properties "

    Private pvEndpoint As String

    ''' <summary>
    ''' Endpoint URI
    ''' </summary>
    Public Property Endpoint As String
        Get
            Return pvEndpoint
        End Get
        Set(ByVal value As String)
            pvEndpoint = value
            MyBase.NotifyPropertyChanged("Endpoint")
        End Set
    End Property

#End Region

#Region " Functional Methods "

    ''' <summary>
    ''' Clear resets through the property setter, so it also raises the Endpoint change notice.
    ''' </summary>
    Public Overrides Sub Clear()
        Endpoint = String.Empty
    End Sub

#End Region

End Class
End Namespace
