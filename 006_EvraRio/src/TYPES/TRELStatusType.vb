' Serializable status entry that pairs a code with a description. Each setter stores the value and
' then raises a property-changed notice through GLBTypeBase with the property's name.
Imports WellaVan

Namespace TYPES
<Serializable>
Public Class TRELStatusType
    Inherits GLBTypeBase

#Region " Properties "

    Private pvStatusCode As String
    Private pvStatusDescription As String

    ''' <summary>
    ''' Status Code
    ''' </summary>
    Public Property StatusCode As String
        Get
            Return pvStatusCode
        End Get
        Set(ByVal value As String)
            pvStatusCode = value
            MyBase.NotifyPropertyChanged("StatusCode")
        End Set
    End Property

    ''' <summary>
    ''' Status Description
    ''' </summary>
    Public Property StatusDescription As String
        Get
            Return pvStatusDescription
        End Get
        Set(ByVal value As String)
            pvStatusDescription = value
            MyBase.NotifyPropertyChanged("StatusDescription")
        End Set
    End Property

#End Region

#Region " Functional Methods "

    ''' <summary>
    ''' Clears through both setters rather than the fields, so clearing raises two change notices,
    ''' StatusCode first.
    ''' </summary>
    Public Overrides Sub Clear()
        StatusCode = String.Empty
        StatusDescription = String.Empty
    End Sub

#End Region

End Class
End Namespace
