Imports LyGLB00T.Errors
Imports LyGLB00T.Utils
Imports LyMNM01T.M

Namespace CODES.EFTCO.M_CLASSES
Partial Public Class B_EFTCO_INFO
    Inherits A_ADO

    '#TABLE NAME IS DEFINED IN M.LG
    Public Sub New()
        ' Passes ID, TABLE_NAME and N to CLASS_DB_MAIN after the base constructor has run.
        MyBase.New()
        Me.CLASS_DB_MAIN.Init(ID, TABLE_NAME, N)
    End Sub

End Class

End Namespace
