Imports LyGLB00T.Converters
Imports LyMNM01T.M
Imports LyPRP01T.PRP_M

Namespace TankCleaning.M_CONVERTERS
Partial Public Class Converters


End Class
End Namespace
