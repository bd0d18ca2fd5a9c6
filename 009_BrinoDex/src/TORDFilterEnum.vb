''' <summary>
''' Declares no members; an instance carries no state of its own.
''' </summary>
Public Class TORDFilterEnum
	' Default Constructor
    Public Sub New()
	End Sub
End Class
