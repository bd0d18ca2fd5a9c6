' Lists three Integer-valued hiding modes: node, tree, and none.
Imports DaltaDex
Namespace Global.MultiLanguageMarkup
    Friend Enum HideOption As Integer
        node = 0
        tree = 1
        none = 2
    End Enum
End Namespace
