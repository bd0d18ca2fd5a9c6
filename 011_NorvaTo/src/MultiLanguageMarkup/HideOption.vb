' Declares an assembly-internal choice between node, tree and none.
Imports NorvaTo
Namespace Global.MultiLanguageMarkup

    Friend Enum HideOption
        ''' <summary>
        ''' Values run 0, 1, 2, so an unset HideOption is node, not none.
        ''' </summary>
        node
        tree
        none
    End Enum

End Namespace
