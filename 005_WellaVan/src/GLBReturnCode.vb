''' <summary>
''' Bindable pair of a short result code and an info text. Each setter raises a change notification
''' named after its property, and Clear resets both to zero and empty through those setters, so
''' bound views refresh.
''' </summary>
Public Class GLBReturnCode
    Inherits GLBTypeBase

    Private pvReturnCode As Short = 0
    Private pvReturnInfo As String = String.Empty

    Public Property ReturnCode As Short
        Get
            Return pvReturnCode
        End Get
        Set(value As Short)
            pvReturnCode = value
            NotifyPropertyChanged("ReturnCode")
        End Set
    End Property

    Public Property ReturnInfo As String
        Get
            Return pvReturnInfo
        End Get
        Set(value As String)
            pvReturnInfo = value
            NotifyPropertyChanged("ReturnInfo")
        End Set
    End Property

    Public Sub New()
        Constructor()
    End Sub

    Public Overrides Sub Clear()
        ReturnCode = 0
        ReturnInfo = String.Empty
    End Sub
End Class
