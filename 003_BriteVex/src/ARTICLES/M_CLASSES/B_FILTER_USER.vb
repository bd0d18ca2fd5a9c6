' Looks up a private filter key for the current user and this object. The filter name and both IDs
' are set on the shared CLASS_DB first, and the select that follows takes no arguments and returns
' a single key.
Imports BriteVex.ARTICLES.M_CLASSES
Imports BriteVex.INTERFACES.PERIODS.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Namespace ARTICLES.M_CLASSES
Partial Class B_FILTER_USER
    Inherits A_ADO
    Implements I_B_DO, I_MODULE_FILTER(Of B_ARTICLE)

#Region "Making I_MODULE_FILTER work"

#Region " FUNCTIONS "

    '---------------------------------------------------------------------------------------------------------------------
    Public Function GET_PRIVATE_FILTERS() As Integer? Implements I_MODULE_FILTER(Of B_ARTICLE).GET_PRIVATE_FILTERS
        '......................................................................................................................................v.................................v....
        ' TASK : GET_PRIVATE_FILTERS  
        ' IN   : -
        ' OUT  : -
        '______________________________________________________________________________________________________________________________

        CLASS_DB.SET_FILTER("FILTER_PRIVATE", CLASS_SESSION.CURRENT_SESSION.CURRENT_USER.ID, Me.ID)

        ' SELECT_SINGLE_KEY depends on the filter set just above, because that filter is its only
        ' input. The result is Integer? and can be Nothing.
        Return CLASS_DB.SELECT_SINGLE_KEY

    End Function

    '____ GET_PRIVATE_FILTERS
#End Region
#End Region
End Class

End Namespace
