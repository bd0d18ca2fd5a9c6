' Gathers the keys for the invoice overview's parameters as public String constants in one class,
' with no fields, methods or instance state, so callers reach them through the class name. Each
' value is a GUID written in braces. Constants are compiled into the code that uses them, so a
' changed value here only takes effect in callers once they are rebuilt.
Namespace TYPES.TCDINVParameter.PBL
    Public Class PBLInvoiceOverview

#Region "Internal parameters "

        ''' <summary>
        ''' Fifteen keys run from here to ReportPath. Their names cover the own copy, the SMTP
        ''' connection and login, the mail's subject, body, reply-to and copy addresses, and the
        ''' attachment and report paths.
        ''' </summary>
        Public Const OwnCopyMode As String = "{3234B356-3053-4183-A066-5033AD03DA9C}"
        Public Const OwnCopyEmail As String = "{0196133A-0B72-4E59-A7C0-58632B571142}"
        Public Const SmtpHost As String = "{364CE5C8-0AEE-424C-B6F7-17593042CF7A}"
        Public Const SmtpPort As String = "{800E67C0-E6EA-4BE7-98F6-A25F83D7ADE8}"
        Public Const SmtpEnableSSL As String = "{37425CAF-8BC1-4FFD-AA9F-5306B2075495}"
        Public Const SmtpUser As String = "{B2DA3DF9-13D0-4E6C-840F-D370A672913A}"
        Public Const SmtpPassword As String = "{275A1D85-6F4E-471B-86B5-F68196863BC6}"
        Public Const SmtpEmail As String = "{469DDB9D-3D2C-4E00-9432-7080DC5E1304}"
        Public Const EmailSubject As String = "{77BE8BB9-4B1B-4439-BFD8-C95186039651}"
        Public Const EmailBody As String = "{B548DC3C-045A-4F4F-96A9-31E694680D08}"
        Public Const EmailReplyTo As String = "{195245B7-CEB0-48C9-B21C-8DA2DC2E8BF4}"
        Public Const EmailCopyToCC As String = "{C0AD4D3E-C743-4503-97BD-6FA39EB4A76C}"
        Public Const EmailCopyToBCC As String = "{BF308C13-D3A1-4839-BF4A-6CF9791917DE}"
        Public Const EmailAttachmentPath As String = "{86FBE215-F609-4568-9DBB-E9680382B0D0}"
        Public Const ReportPath As String = "{C3A4587F-E52C-4207-8B8B-186C1D538937}"

        ''' <summary>
        ''' Ten template keys follow in pairs. Each document kind (invoice, proforma, credit note,
        ''' electronic credit note, electronic invoice) has a main key with an Annex key beside it.
        ''' </summary>
        Public Const TemplateInvoice As String = "{5FC13071-6D98-478F-A9DB-4BD54CDEC0FD}"
        Public Const TemplateInvoiceAnnex As String = "{94C76690-6BC4-45A5-BB9B-6C83BE9AB278}"
        Public Const TemplateProforma As String = "{E9521A6A-83B2-4E7E-AE9F-88313D752C97}"
        Public Const TemplateProformaAnnex As String = "{26AB6733-DD4E-4C6A-AE5C-B8EE58AD2B43}"
        Public Const TemplateCreditnote As String = "{F54C9CFC-3188-4535-BDFD-C3E934FC9E5F}"
        Public Const TemplateCreditnoteAnnex As String = "{EA0EC826-F18F-4D9D-8C8A-305947B3C387}"
        Public Const TemplateElectronicCreditnote As String = "{369DD9FA-DC75-414E-8B51-BF64224EA255}" 'Billits factuur
        Public Const TemplateElectronicCreditnoteAnnex As String = "{E810DE1B-E920-466B-85CB-32D50E15988C}"
        Public Const TemplateElectronicInvoice As String = "{AB13EEAE-DD5F-4D14-A3FE-5F18352CB7B8}"  'Billits factuur
        Public Const TemplateElectronicInvoiceAnnex As String = "{A3166C6B-378F-458E-833C-5BED047D3053}"

        Public Const CentralizeLogging As String = "{97A4D0CD-91C7-45AC-922B-83CF9D8C83DC}"

        Public Const LockInvoiceAfterPublish As String = "{3FB74FDD-A389-446F-B744-751BBB8C9E56}"

        ''' <summary>
        ''' The remaining six keys use the cINV_ prefix, and the two with _PAR_ are set apart by a
        ''' blank line. Callers must use these identifiers exactly as spelled.
        ''' </summary>
        Public Const cINV_PROTECTSENDMAIL As String = "{73D915C3-C891-4F3B-8FFE-DBBB5F4E4D83}"
        Public Const cINV_INVFORMAT As String = "{74A2F8CA-6495-490D-92E2-4CD4F13CD282}"
        Public Const cINV_CNFORMAT As String = "{36A513B4-4080-44D7-A7F9-2604A3DD654A}"
        Public Const cINV_USEOGM As String = "{D0A695C5-6646-4E78-A5C7-732FB42C6C64}"

        Public Const cINV_PAR_INVOICETBL As String = "{87B665F5-84F6-4F50-A12F-2FF832924525}"
        Public Const cINV_PAR_SENDWITHDETAILS As String = "{DC0C84C1-1D6A-4C6D-977F-F4CE4330492D}"

#End Region

    End Class
End Namespace
