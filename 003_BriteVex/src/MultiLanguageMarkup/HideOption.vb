' Lists three hiding modes, node, tree and none, stored as integers 0, 1 and 2.
Imports BriteVex
Namespace Global.MultiLanguageMarkup

    Friend Enum HideOption As Integer
        node = 0
        tree = 1
        none = 2
    End Enum
End Namespace
