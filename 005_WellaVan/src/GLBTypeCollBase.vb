' Plain ordered list of GLBTypeBase records, with no change notification.
Imports System.Collections.ObjectModel


Public Class GLBTypeCollBase
    Inherits Collection(Of GLBTypeBase)

    Sub New()
        MyBase.New()
    End Sub
End Class
