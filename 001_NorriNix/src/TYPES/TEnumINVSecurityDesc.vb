' Registers the invoice module's security rights and publishes their keys as constants. The
' TINVSecurityDescriptionType constructor builds six MNMSecurityInfoType entries, four for the
' invoice overview and two for price groups per category. It hands each one to the base class
' through AddSecurityInfo, keyed by its KeyUid. The MNMInvoiceOverview and MNMCategoryPriceGroups
' classes repeat those same KeyUid strings as constants. A right registered here and its constant
' must therefore hold identical text, and the two places must be edited together.
Imports LyMNM_TYPES.TYPES

Namespace TYPES

    Public Class TINVSecurityDescriptionType
        Inherits MNMSecurityDescriptionType

        ''' <summary>
        ''' Entries are added in a fixed order: open, edit, print overview and manage printer, then
        ''' the two category rights.
        ''' </summary>
        Public Sub New()

            MyBase.New()

            ' One variable is reused, but a new instance is created before each block. The object
            ' handed over for one key is therefore never refilled for the next.
            Dim vMNMSecurityInfoType As New MNMSecurityInfoType

            With vMNMSecurityInfoType

                .RightCd = "INV_RGT_INVOVWOPEN"
                .KeyDescription = "The currently logged on user can open invoice overview"
                .KeyTitle = "Open orders"
                .KeyUid = "{860C42E6-4E7D-4ECD-A924-919935297985}"
                ' The four invoice-overview rights all use RightId 0, while the two category
                ' rights below use 100 and 101.
                .RightId = 0

            End With

            ' The key is read back from KeyUid after the With block, so the key passed in and the
            ' entry's own KeyUid are always the same string.
            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

            vMNMSecurityInfoType = New MNMSecurityInfoType

            With vMNMSecurityInfoType

                .RightCd = "INV_RGT_INVOVWEDIT"
                .KeyDescription = "The currently logged on user can edit invoice documents"
                .KeyTitle = "Edit orders"
                .KeyUid = "{6E470200-C5D7-4DC9-9748-1213F5C960A3}"
                .RightId = 0

            End With

            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

            vMNMSecurityInfoType = New MNMSecurityInfoType

            With vMNMSecurityInfoType

                .RightCd = "INV_RGT_CANINVOICEOV"
                .KeyDescription = "The currently logged can print the invoice overview report"
                .KeyTitle = "Print invoice overview"
                .KeyUid = "{1B84EB52-B43F-4B78-8E2F-DC49F5E5552B}"
                .RightId = 0

            End With

            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

            vMNMSecurityInfoType = New MNMSecurityInfoType

            With vMNMSecurityInfoType

                .RightCd = "INV_RGT_CANPRINTCFG"
                .KeyDescription = "The currently logged can configure printers."
                .KeyTitle = "Manage printer"
                .KeyUid = "{01FCC213-1782-4515-B725-B8DEC85FABFA}"
                .RightId = 0

            End With

            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

            vMNMSecurityInfoType = New MNMSecurityInfoType

            With vMNMSecurityInfoType
                .RightCd = "INVCatGroup_Open"
                .KeyDescription = "The currently logged on user can open price group per category"
                .KeyTitle = "Open price group per category"
                .KeyUid = "{9E6831DD-A4E4-4B93-84BB-FE69AAA3561B}"
                .RightId = 100
            End With

            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

            vMNMSecurityInfoType = New MNMSecurityInfoType

            With vMNMSecurityInfoType

                .RightCd = "INVCatGroup_Edit"
                .KeyDescription = "The currently logged on user can edit price group per category"
                .KeyTitle = "Edit price group per category"
                .KeyUid = "{D5145816-EAAE-4FB9-BED5-E4559CB9DBBE}"
                .RightId = 101
            End With

            MyBase.AddSecurityInfo(vMNMSecurityInfoType.KeyUid, vMNMSecurityInfoType)

        End Sub

    End Class

End Namespace

Namespace TYPES.TCDINVSecurity.PL
    ''' <summary>
    ''' Each constant equals the KeyUid set in the constructor for the matching RightCd: CanOpen for
    ''' INV_RGT_INVOVWOPEN, CanEdit for INV_RGT_INVOVWEDIT, CanPrintInvoiceOverview for
    ''' INV_RGT_CANINVOICEOV and CanManagePrinter for INV_RGT_CANPRINTCFG.
    ''' </summary>
    Public Class MNMInvoiceOverview
        Public Const CanOpen As String = "{860C42E6-4E7D-4ECD-A924-919935297985}"
        Public Const CanEdit As String = "{6E470200-C5D7-4DC9-9748-1213F5C960A3}"
        Public Const CanPrintInvoiceOverview As String = "{1B84EB52-B43F-4B78-8E2F-DC49F5E5552B}"
        Public Const CanManagePrinter As String = "{01FCC213-1782-4515-B725-B8DEC85FABFA}"
    End Class

    ''' <summary>
    ''' CanOpen and CanEdit here equal the KeyUids registered for INVCatGroup_Open and
    ''' INVCatGroup_Edit.
    ''' </summary>
    Public Class MNMCategoryPriceGroups
        Public Const CanOpen As String = "{9E6831DD-A4E4-4B93-84BB-FE69AAA3561B}"
        Public Const CanEdit As String = "{D5145816-EAAE-4FB9-BED5-E4559CB9DBBE}"
    End Class

End Namespace
