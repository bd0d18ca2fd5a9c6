' Registers the relation module's security rights with MNMSecurityDescriptionType when the object
' is constructed. Each right is an MNMSecurityInfoType keyed by a GUID and numbered by RightId.
' Both values repeat the constants and the Rightid enum in TCDRELSecurity.PL.MNMRelation, so a
' change here must be mirrored there. Titles and descriptions are fixed English text, not
' resources, so they do not follow the UI culture.
Imports WellaVan.ENUMS
Imports LyMNM_TYPES.TYPES

Namespace TYPES
Public Class TRELSecurityDescriptionType
    Inherits MNMSecurityDescriptionType

#Region " Constructor "

    Public Sub New()

        MyBase.New()

        ' A single holder is reused; the fresh New in each block keeps each right's fields
        ' separate before it is added under its KeyUid.
        Dim wSI As MNMSecurityInfoType

#Region " Relation Security Constants"

        ' Six rights are registered, with ids 100 to 105, but the registration order does not
        ' follow the id order.
        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can add relation."
        wSI.KeyTitle = "Can add relation"
        wSI.KeyUid = "{9A22DB4C-8ADA-4D72-942C-1CB1EF76600A}"
        wSI.RightId = 103
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can change a UID for a company."
        wSI.KeyTitle = "Can change UID"
        wSI.KeyUid = "{C021637C-0E26-4DC1-A73F-6B8D4419A0E4}"
        wSI.RightId = 101
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can delete resources."
        wSI.KeyTitle = "Can delete resources"
        wSI.KeyUid = "{BD615F8E-6246-4423-A2D6-87A7DFCA02A5}"
        wSI.RightId = 105
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can edit."
        wSI.KeyTitle = "Can edit"
        wSI.KeyUid = "{9E4E74BF-5FE9-4826-B016-432DB7BFB6AB}"
        wSI.RightId = 102
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can edit country codes."
        wSI.KeyTitle = "Can edit country codes"
        wSI.KeyUid = "{C215B962-1192-4D53-AA5F-FBB890270E07}"
        wSI.RightId = 104
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

        wSI = New MNMSecurityInfoType()
        wSI.KeyDescription = "The currently logged on user can open relation management screen."
        wSI.KeyTitle = "Can open relation screen"
        wSI.KeyUid = "{5E297B1B-18BF-4549-B7F6-A8F8D0C10F24}"
        wSI.RightId = 100
        MyBase.AddSecurityInfo(wSI.KeyUid, wSI)

#End Region

    End Sub

#End Region

End Class
End Namespace
