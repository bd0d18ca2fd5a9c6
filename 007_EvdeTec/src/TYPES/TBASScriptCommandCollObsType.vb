' Observable collection of script commands with an empty constructor.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TBASScriptCommandCollObsType
    Inherits ObservableCollection(Of TBASScriptCommandType)


    Public Sub New()

    End Sub

End Class
End Namespace
