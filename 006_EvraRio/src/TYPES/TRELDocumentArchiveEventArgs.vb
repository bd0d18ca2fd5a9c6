' Event data whose Source, a TRELDOCARExt, stays Nothing until a caller sets it, because the
' constructor is empty.
Imports WellaVan.TYPES
Imports EvraRio.EXT

Namespace TYPES
    Public Class TRELDocumentArchiveEventArgs
        Inherits EventArgs

        Public Sub New()

        End Sub

        Public Property Source As TRELDOCARExt
    End Class

End Namespace
