Imports BrinoDex
Namespace Global.MultiLanguageMarkup


    ''' <summary>
    ''' Lets you set the level to which child elements are hidden (under an element).
    ''' </summary>
    ''' <remarks>The value 'node' means the node to witch the value language specific property is set; value 'tree' means the node and every node deeper in the hierarchy will be hidden; value 'none' or missing means no hiding at all</remarks>
    Friend Enum HideOption
        ''' <summary>
        ''' Values follow declaration order, 0, 1, 2, so an unset HideOption means node, not none.
        ''' </summary>
        node
        tree
        none
    End Enum
End Namespace
