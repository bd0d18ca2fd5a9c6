' Holds a status code and its description for data binding. Each setter stores the value, then
' raises a change notification under the property's name. Clear resets both values to empty
' strings through the setters rather than the fields, so listeners see the reset.
Imports CalsaZo, WellaVan

Namespace TYPES
    <Serializable()>
    Public Class TPRPStatusType
        Inherits GLBTypeBase

        Private pvStatusCode As String
        Private pvStatusDescription As String

        Public Property StatusCode() As String
            Get
                Return pvStatusCode
            End Get
            Set(ByVal Value As String)
                pvStatusCode = Value
                NotifyPropertyChanged("StatusCode")
            End Set
        End Property

        Public Property StatusDescription() As String
            Get
                Return pvStatusDescription
            End Get
            Set(ByVal Value As String)
                pvStatusDescription = Value
                NotifyPropertyChanged("StatusDescription")
            End Set
        End Property

        Public Overrides Sub Clear()
            Dim vlExc As GLBExceptionBase = Nothing

            StatusCode = String.Empty
            StatusDescription = String.Empty
        End Sub

    End Class

End Namespace
