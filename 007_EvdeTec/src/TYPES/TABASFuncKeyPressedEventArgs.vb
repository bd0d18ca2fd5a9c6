' Event data carrying a key value string and an untyped button object.
Imports System.Windows.Controls
Namespace TYPES
Public Class TABASFuncKeyPressedEventArgs
    Public Property KeyValue As String
    Public Property RadButton As Object
End Class
End Namespace
