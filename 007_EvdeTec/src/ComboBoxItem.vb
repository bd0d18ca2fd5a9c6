' Plain three-string combo box entry with auto-properties and no change notification, plus a bare
' collection of them.
Imports System.Collections.ObjectModel

Public Class ComboBoxItem
    Public Property TypeDesc As String
    Public Property DataType As String
    Public Property FilterValue As String
End Class

Public Class ComboBoxColl
    Inherits Collection(Of ComboBoxItem)

End Class
