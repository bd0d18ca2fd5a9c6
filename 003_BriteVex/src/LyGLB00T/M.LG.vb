Imports LyGLB00T.Utils

' The generated halves (M.LG) of the business classes: table, key, columns (N, the key first; only
' those the code reads or writes, plus ACTIVE as in B_LANGUAGE) and, where the class has none of
' its own, the constructor that binds it to its table.

Namespace CODES.EFTCO.M_CLASSES

Partial Public Class B_EFTCO
    Public Const TABLE_NAME As String = "EFTCO"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    ''' <summary>
    ''' Nothing marks a record not yet stored: SAVE then inserts it and writes the key that
    ''' PostgreSQL returns back into this property.
    ''' </summary>
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean
End Class

Partial Public Class B_EFTCO_INFO
    Public Const TABLE_NAME As String = "EFTCO_INFO"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean
End Class

End Namespace

Namespace CODES.EURAL.EURAL.M_CLASSES

Partial Public Class B_EURAL
    Public Const TABLE_NAME As String = "EURAL"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean
End Class

End Namespace

Namespace LANGUAGES.M_CLASSES

Partial Public Class B_LANGUAGE
    Public Const TABLE_NAME As String = "LANGUAGES"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean

    Public Sub New()
        MyBase.New()
        ' ID is still Nothing here, so Init binds the table and, when the owner is an A_ADO, calls
        ' SET_DEFAULT_VALUES. N is already filled because instance field initializers run right
        ' after MyBase.New.
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub
End Class

End Namespace

Namespace SUPPLIERS.M_CLASSES

Partial Public Class B_SUPPLIERS
    Public Const TABLE_NAME As String = "SUPPLIERS"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean

    Public Sub New()
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub
End Class

End Namespace

Namespace MOQS.M_CLASSES

Partial Public Class B_MINIMUM_ORDER_QUANTITY
    Public Const TABLE_NAME As String = "MINIMUM_ORDER_QUANTITY"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean

    Public Sub New()
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub
End Class

End Namespace

Namespace PROP_GRPS.M_CLASSES

Partial Public Class B_ARTICLE_PROP_GRP
    Public Const TABLE_NAME As String = "ARTICLE_PROP_GRP"
    Private ReadOnly N As String() = {"ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property ACTIVE As Boolean

    Public Sub New()
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub
End Class

End Namespace

Namespace ARTICLES.M_CLASSES

''' <summary>The article business class (the records the module filters select).</summary>
Public Class B_ARTICLE
    Inherits A_ADO
End Class

Partial Public Class B_FILTER_USER
    Public Const TABLE_NAME As String = "FILTER_USER"
    Private ReadOnly N As String() = {"ID", "USER_ID", "ACTIVE"}
    Public Property ID As Integer?
    Public Property USER_ID As Integer?
    Public Property ACTIVE As Boolean

    Public Sub New()
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
        ' SET_FILTER("FILTER_PRIVATE", 7, 12) selects the keys WHERE USER_ID = 7 AND ID = 12,
        ' ordered by ID. The values must come in that order, and the filter name is matched
        ' ignoring case.
        Me.CLASS_DB.ADD_FILTER("FILTER_PRIVATE", "USER_ID = @p0 AND ID = @p1")
    End Sub
End Class

Partial Public Class B_GLOBAL_STOCK_INFO
    Public Const TABLE_NAME As String = "GLOBAL_STOCK_INFO"
    Private ReadOnly N As String() = {"ID", "FROM_DATE", "TO_DATE", "MAX_STOCK", "MIN_STOCK", "AVERAGE_STOCK_VALUE"}
    Public Property ID As Integer?
    ''' <summary>
    ''' Bound to Me. Its initializer runs after MyBase.New, so it already exists when the
    ''' constructor calls Init.
    ''' </summary>
    Public ReadOnly Property CLASS_DB_MAIN As New CLASS_DB_MAIN(Me)

    Public Sub New()
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub
End Class

End Namespace
