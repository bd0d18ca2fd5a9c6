Imports BriteVex.CODES.EFTCO.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Namespace CODES.EFTCO.V_CLASSES

''' <summary>
''' View-side class tied to B_EFTCO; it uses the inherited default constructor.
''' </summary>
Public Class V_CLASS_EFTCO
    Inherits F_ADO(Of B_EFTCO)
    '#TABLE NAME IS DEFINED IN M.LG

End Class



End Namespace
