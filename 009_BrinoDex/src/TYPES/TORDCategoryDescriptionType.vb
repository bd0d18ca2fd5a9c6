Imports LyMNM_TYPES.TYPES

Namespace TYPES


    ''' <summary>
    ''' Adds nothing to MNMCategoryDescriptionType. It gives the order module its own
    ''' category-description type.
    ''' </summary>
    Public Class TORDCategoryDescriptionType
        Inherits MNMCategoryDescriptionType


#Region "constructur(s)"

        Public Sub New()

        End Sub

#End Region


    End Class

End Namespace
