''' <summary>
''' Plain ordered collection of GLBLog entries with no added behaviour.
''' </summary>
Public Class GLBLogColl
    Inherits System.Collections.ObjectModel.Collection(Of GLBLog)
    Public Sub New()

    End Sub


End Class
