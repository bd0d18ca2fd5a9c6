' Names of rights for context-menu actions on Categ00, Conty, Relat and Resou, plus two REL_RGT_
' rights.
Namespace CD

    Public Class TCDRELRight

        ' Context menus
        Public Const cRELCateg00_Delete As String = "RELCateg00_Delete"
        Public Const cRELCateg00_Edit As String = "RELCateg00_Edit"
        Public Const cRELCateg00_Open As String = "RELCateg00_Open"
        ''' <summary>
        ''' The constant names drop the underscore that their values keep, as with RELConty_Add.
        ''' </summary>
        Public Const cRELContyAdd As String = "RELConty_Add"
        Public Const cRELContyDelete As String = "RELConty_Delete"
        Public Const cRELContyEdit As String = "RELConty_Edit"
        Public Const cRELContyOpen As String = "RELConty_Open"

        Public Const cRELRelatAdd As String = "RELRelat_Add"
        Public Const cRELRelatDelete As String = "RELRelat_Delete"
        Public Const cRELRelatEdit As String = "RELRelat_Edit"
        Public Const cRELRelatOpen As String = "RELRelat_Open"

        Public Const cRELResouDelete As String = "RELResou_Delete"

        ''' <summary>
        ''' These two values use a REL_RGT_ prefix instead of an entity-and-action form.
        ''' </summary>
        Public Const cREL_RGT_CANCHANGEUID As String = "REL_RGT_CANCHANGEUID"
        Public Const cREL_RGT_CANEDITCCODE As String = "REL_RGT_CANEDITCCODE"

    End Class

End Namespace
