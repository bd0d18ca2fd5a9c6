' Provides a Get/Set pair for a hide option. The getter returns HideOption.node for any object
' passed in.
Imports BrinoDex
Namespace Global.MultiLanguageMarkup
Class Hide

    Public Shared Function GetOption(obj As Object) As HideOption
        Return HideOption.node
    End Function

    Public Shared Sub SetOption(obj As Object, value As HideOption)
    End Sub

End Class

End Namespace
