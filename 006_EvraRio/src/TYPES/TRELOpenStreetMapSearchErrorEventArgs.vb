' Event arguments that carry an error message from an OpenStreetMap search; the message is set
' once when the object is built.
Namespace TYPES
Public Class TRELOpenStreetMapSearchErrorEventArgs
    Inherits EventArgs

#Region " Properties "

    Private pvError As String

    Public Property [Error] As String
        Get
            Return pvError
        End Get
        Private Set(ByVal value As String)
            pvError = value
        End Set
    End Property

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Friend, so only code in this assembly can create it with a message.
    ''' </summary>
    Friend Sub New(ByVal pError As String)
        Me.[Error] = pError
    End Sub

#End Region

End Class
End Namespace
