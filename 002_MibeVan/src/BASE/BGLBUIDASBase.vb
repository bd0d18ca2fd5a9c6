' Base class offering an overridable GLBUIDAS table property to subclasses.
Namespace BASE
Public Class BGLBUIDASBase
    Inherits MibeVan.CORE.GLBSharedCore

    Public Overridable Property DGLBUIDAS As CalsaZo00D.tblGLBUIDAS


End Class
End Namespace
