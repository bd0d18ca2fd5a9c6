''' <summary>
''' Bindable holder for an IP address string and a port number. The setters notify by property name,
''' and Clear resets the values to empty and zero through the setters. Both values are stored as
''' given, without parsing or range checks.
''' </summary>
Public Class GLBTCPParameters
    Inherits GLBTypeBase

    Private pvIpAddress As String = String.Empty
    Private pvIpPort As Integer = 0

    Public Property IpAddress As String
        Get
            Return pvIpAddress
        End Get
        Set(value As String)
            pvIpAddress = value
            NotifyPropertyChanged("IpAddress")
        End Set
    End Property

    Public Property IpPort As Integer
        Get
            Return pvIpPort
        End Get
        Set(value As Integer)
            pvIpPort = value
            NotifyPropertyChanged("IpPort")
        End Set
    End Property

    Public Overrides Sub Clear()
        IpAddress = String.Empty
        IpPort = 0
    End Sub

End Class
