' Holds the relation security identifiers: numeric right ids as an enum and GUID key strings as
' constants.
Namespace TYPES.TCDRELSecurity.PL
Public Class MNMRelation

    ''' <summary>
    ''' Values match the RightId numbers that TRELSecurityDescriptionType assigns, but they are not
    ''' declared in numeric order, so refer to them by name.
    ''' </summary>
    Public Enum Rightid As Long

        HasCanAddRight = 103
        HasCanChangeUIDRight = 101
        HasCanDeleteResourcesRight = 105
        HasCanEditRight = 102
        HasCanEditCountryCodesRight = 104
        HasCanOpenRght = 100
        HasCanCreateBatch = 106

    End Enum

#Region " Client Relation Security Constants"

    ''' <summary>
    ''' Each GUID equals a KeyUid registered in TRELSecurityDescriptionType; for example, CanAdd
    ''' pairs there with right 103.
    ''' </summary>
    Public Const CanAdd As String = "{9A22DB4C-8ADA-4D72-942C-1CB1EF76600A}"
    Public Const CanChangeUid As String = "{C021637C-0E26-4DC1-A73F-6B8D4419A0E4}"
    Public Const CanDeleteResources As String = "{BD615F8E-6246-4423-A2D6-87A7DFCA02A5}"
    Public Const CanEdit As String = "{9E4E74BF-5FE9-4826-B016-432DB7BFB6AB}"
    Public Const CanEditCountryCodes As String = "{C215B962-1192-4D53-AA5F-FBB890270E07}"
    Public Const CanOpen As String = "{5E297B1B-18BF-4549-B7F6-A8F8D0C10F24}"

#End Region

End Class
End Namespace
