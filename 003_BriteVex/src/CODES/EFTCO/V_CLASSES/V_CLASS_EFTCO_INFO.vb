Imports BriteVex.CODES.EFTCO.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Namespace CODES.EFTCO.V_CLASSES

''' <summary>
''' View-side class that ties F_ADO to B_EFTCO_INFO records.
''' </summary>
Public Class V_CLASS_EFTCO_INFO
    Inherits F_ADO(Of B_EFTCO_INFO)

    '#TABLE NAME IS DEFINED IN M.LG
    Public Sub New()
        MyBase.New()
    End Sub

End Class
End Namespace
