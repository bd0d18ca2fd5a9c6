' Names the text keys that the invoicing code uses for configuration parameters and user rights,
' along with the license type and pointer reservation values. Callers refer to a constant instead
' of repeating the literal. The classes hold only constants, and nothing here reads a parameter or
' checks a right. Renaming a constant leaves the key unchanged, but changing a value changes which
' parameter or right is meant.
Namespace CD


    ''' <summary>
    ''' Most values carry the INV_PAR_ prefix, but INVFORM, CNFORM, USEOGM, OWNCOMP and
    ''' SendINVWithHDetails do not and have their own casing, so each literal must stay exactly as
    ''' written.
    ''' </summary>
    Public Class TCDParam
        'all declared as string

        '---------------------------------Invoicing parameters
        Public Const INV_PAR_CREDIT As String = "INV_PAR_CREDIT"
        Public Const INV_PAR_CREDIT_ANX As String = "INV_PAR_CREDIT_ANX"
        Public Const INV_PAR_ECREDIT As String = "INV_PAR_ECREDIT"
        Public Const INV_PAR_ECREDIT_ANX As String = "INV_PAR_ECREDIT_ANX"
        ''' <summary>
        ''' Constants declared without As String still take their String type from the literal.
        ''' </summary>
        Public Const cDefaultCurrency = "INV_PAR_DEF_CURRENCY"
        Public Const cRefenrenceCurrency = "INV_PAR_REF_CURRENCY"

        Public Const cReportPath = "INV_PAR_PATHREPORT"
        Public Const cExportPath = "INV_PAR_EXPORTPATH"
        Public Const cReposPath = "INV_PAR_REPOSPATH"
        Public Const cPublishPath = "INV_PAR_PUBLISHPATH"

        Public Const cINV_PAR_PRICELSTLOC = "INV_PAR_PRICELSTLOC"

        Public Const cINV_PAR_INVOICE = "INV_PAR_INVOICE"
        Public Const cINV_PAR_INVOICE_ANX = "INV_PAR_INVOICE_ANX"

        Public Const cINV_PAR_EINVOICE = "INV_PAR_EINVOICE"
        Public Const cINV_PAR_EINVOICE_ANX = "INV_PAR_EINVOICE_ANX"


        Public Const cINV_PAR_PROFORMA = "INV_PAR_PROFORMA"
        Public Const cINV_PAR_PROFORMA_ANX = "INV_PAR_PROFORMA_ANX"

        Public Const cINV_PAR_INVOICE_OVW = "INV_PAR_INVOICE_OVW"

        Public Const cINV_PAR_DEF_CATEGID = "INV_PAR_DEF_CATEGID"

        Public Const cINV_PAR_INVOICETBL = "INV_PAR_INVOICETBL"
        ''' <summary>
        ''' This has the same value as cExportPath, so both names refer to one parameter, and
        ''' changing one literal without the other would split them.
        ''' </summary>
        Public Const cINV_PAR_EXPORTPATH As String = "INV_PAR_EXPORTPATH"

        Public Const pINV_INVFORMAT As String = "INVFORM"
        Public Const pINV_CNFORMAT As String = "CNFORM"
        Public Const pINV_USEOGM As String = "USEOGM"

        Public Const cINV_PAR_PFFORMAT = "INV_PAR_PFFORM"

        Public Const cINV_PAR_OWNCOPYMODE = "INV_PAR_OWNCOPYMODE"
        Public Const cINV_PAR_OWNCOPYEMAIL = "INV_PAR_OWNCOPYEMAIL"

        Public Const cINV_PAR_SMTPHost As String = "INV_PAR_SMTPHOST"
        Public Const cINV_PAR_SMTPPort As String = "INV_PAR_SMTPPORT"
        Public Const cINV_PAR_SMTPENABLESL As String = "INV_PAR_SMTPENABLESL"
        Public Const cINV_PAR_SMTPEmail As String = "INV_PAR_SMTPEMAIL"
        Public Const cINV_PAR_SMTPUser As String = "INV_PAR_SMTPUSER"
        Public Const cINV_PAR_SMTPPassword As String = "INV_PAR_SMTPPASSWORD"

        Public Const cINV_PAR_EmailBody As String = "INV_PAR_EMAILBODY"
        Public Const cINV_PAR_EmailSubject As String = "INV_PAR_EMAILSUBJ"
        Public Const cINV_PAR_EmailReplyTo As String = "INV_PAR_EMAILREPLYTO"
        Public Const cINV_PAR_EmailCopyToCC As String = "INV_PAR_EMAILCOPYTOCC"
        Public Const cINV_PAR_EmailCopyToBcc As String = "INV_PAR_EMAILCOPYTOBCC"
        Public Const cINV_PAR_EmailAttachmentPath As String = "INV_PAR_EMAILATTPATH"

        Public Const cINV_PAR_HASINVMENU As String = "INV_PAR_HASINVMENU"
        Public Const cINV_PAR_HASCNMENU As String = "INV_PAR_HASCNMENU"
        Public Const cINV_PAR_HASANNEXMENU As String = "INV_PAR_HASANNEXMENU"

        ''' <summary>
        ''' The value is INV_PAR_EXP, without the _MAP that appears in the constant's name.
        ''' </summary>
        Public Const cINV_PAR_EXP_MAP As String = "INV_PAR_EXP"

        Public Const cINV_PAR_CALCWOPURCH = "INV_PAR_CALCWOPURCH"

        Public Const cINV_PAR_LASTEXP = "INV_PAR_LASTEXP" 'last process error 

        Public Const cINV_PAR_LOCKINV = "INV_PAR_LOCKINV"

        Public Const pINV_CENTRLLOG = "INV_PAR_CENTRLLOG"
        ''' <summary>
        ''' These four keys use mixed case, unlike most INV_PAR_ keys.
        ''' </summary>
        Public Const cINV_PAR_FINVALDAUser = "INV_PAR_FINVALDAUser"
        Public Const cINV_PAR_FINVALDAPass = "INV_PAR_FINVALDAPass"
        Public Const cINV_PAR_FINVALDAEndP = "INV_PAR_FINVALDAEndP"
        Public Const cINV_PAR_FINVALDAComp = "INV_PAR_FINVALDAComp"
        Public Const cINV_PAR_PROSENDMAIL = "INV_PAR_PROSENDMAIL"
        Public Const cINV_PAR_OWNCOMP As String = "OWNCOMP"
        Public Const cINV_PAR_SENDWITHDETAILS = "SendINVWithHDetails"
    End Class

    ''' <summary>
    ''' Right names in two naming styles; where two constants share a value, either name refers to
    ''' the same right.
    ''' </summary>
    Public Class TCDINVRight

        Public Const cINVPrgrp00_Open As String = "INVPrgrp00_Open"
        Public Const cINVCustGroup_Edit As String = "INVCustGroup_Edit"
        Public Const cINVCustGroup_Open As String = "INVCustGroup_Open"
        Public Const cINVCatGroup_Open As String = "INVCatGroup_Open"
        Public Const cINVCatGroup_Edit As String = "INVCatGroup_Edit"
        Public Const cINVPriceList_Open As String = "INVPriceList_Open"
        Public Const cINVPriceList_Edit As String = "INVPriceList_Edit"
        Public Const cMNMInvSales_Open As String = "MNMInvSales_Open"
        Public Const cMNMInvSales_Edit As String = "MNMInvSales_Edit"
        Public Const cMNMInvPurchase_Open As String = "MNMInvPurchase_Open"
        Public Const cMNMInvPurchase_Edit As String = "MNMInvPurchase_Edit"
        Public Const cINVOver_Export As String = "INVOver_Export"

        Public Const cINV_RGT_ImportPG As String = "INV_RGT_ImportPG"
        Public Const cINV_RGT_CANPRINTCFG As String = "INV_RGT_CANPRINTCFG"
        Public Const cINV_RGT_CANINVOICEOV As String = "INV_RGT_CANINVOICEOV"

        Public Const INV_RGT_INVOVWEDIT As String = "INV_RGT_INVOVWEDIT"
        Public Const INV_RGT_INVOVWOPEN As String = "INV_RGT_INVOVWOPEN"
        ''' <summary>
        ''' These repeat the values of cINVCatGroup_Open and cINVCatGroup_Edit.
        ''' </summary>
        Public Const INV_RGT_CATGRPOPEN As String = "INVCatGroup_Open"
        Public Const INV_RGT_CATGRPEDIT As String = "INVCatGroup_Edit"

    End Class

    ''' <summary>
    ''' INVOICE is the only license value defined here.
    ''' </summary>
    Public Class TCDLicenseType
        'EnumLicenses

        Public Const INVOICE As String = "INVOICE"
    End Class

    ''' <summary>
    ''' Reservation states as Short numbers, 0 for not reserved and 1 for reserved.
    ''' </summary>
    Public Class TCDPointer
        Public Const cNonReserved As Short = 0
        Public Const cReserved As Short = 1
    End Class

    ''' <summary>
    ''' This shares the name cReserved with TCDPointer but holds the text RES rather than the number
    ''' 1, so it needs qualifying with its class name.
    ''' </summary>
    Public Class TCDPointerTable
        Public Const cReserved As String = "RES"
        Public Const cINVPRGR00 As String = "INVPRGR00"
    End Class

End Namespace
