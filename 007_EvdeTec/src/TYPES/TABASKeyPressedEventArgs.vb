' Key-press event data: a key value string plus an untyped button object.
Imports System.Windows.Controls
Namespace TYPES
Public Class TABASKeyPressedEventArgs
    Public Property KeyValue As String
    Public Property RadButton As Object
End Class
End Namespace
