' Category description type that adds nothing to MNMCategoryDescriptionType; construction only
' runs the base constructor.
Imports LyMNM_TYPES.TYPES
Imports WellaVan.ENUMS

Namespace TYPES
Public Class TRELCategoryDescriptionType
    Inherits MNMCategoryDescriptionType


#Region " Constructor "

    Public Sub New()

        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
