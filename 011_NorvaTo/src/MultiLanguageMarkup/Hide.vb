' Supplies a fixed hide option: GetOption returns HideOption.node for any object, and SetOption
' stores nothing.
Imports NorvaTo
Imports System.Windows

Namespace Global.MultiLanguageMarkup
    Friend Class Hide
        Public Shared Function GetOption(ByVal obj As Object) As HideOption
            Return HideOption.node
        End Function

        Public Shared Sub SetOption(ByVal obj As Object, ByVal value As HideOption)
        End Sub
    End Class
End Namespace
