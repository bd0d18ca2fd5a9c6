Namespace ENUMS.PAR.INV.PARPA
  ''' <summary>
  ''' Keys in each group start at the group code and count up by one, e.g. CopyEmail = 1000 + 1.
  ''' Keep new keys inside the group's block.
  ''' </summary>
  Public Enum GENERAL As Long
    <ma_Description("Copy_mode")> CopyMode = 1000
    <ma_Description("Copy_email")> CopyEmail = 1001
    <ma_Description("Default_currency")> DefaultCurrency = 1002
  End Enum

  ''' <summary>
  ''' Keys run from 2000 to 2007. The next key here would take 2008 to stay within the Invoicing
  ''' block.
  ''' </summary>
  Public Enum INVOICING As Long
    <ma_Description("Table_path")> TablePath = 2000
    <ma_Description("Lock_after_publish")> LockAfterPublish = 2001
    <ma_Description("Centralize_logging0")> CentralizeLogging = 2002
    <ma_Description("Protect_send_mail")> ProtectSendMail = 2003
    <ma_Description("Invoice_number_format")> InvoiceNumberFormat = 2004
    <ma_Description("Credit_note_number_format0")> CreditNoteNumberFormat = 2005
    <ma_Description("Use_OGM_structure")> UseOGMStructure = 2006
    ''' <summary>
    ''' This description stops at 30 characters, like the other long ones in this file; keep new
    ''' descriptions within that length.
    ''' </summary>
    <ma_Description("Calculate_price_without_purcha")> CalculatePriceWithoutPurchasePrice = 2007
  End Enum

  ''' <summary>
  ''' Keys run from 3000 to 3011, with separate template keys for document, annex and electronic
  ''' variants.
  ''' </summary>
  Public Enum REPORT As Long
    <ma_Description("Path")> Path = 3000
    <ma_Description("Invoice_template")> InvoiceTemplate = 3001
    <ma_Description("Annex_template")> AnnexTemplate = 3002
    <ma_Description("Electronic_invoice_template")> ElectronicInvoiceTemplate = 3003
    <ma_Description("Electronic_annex_template")> ElectronicAnnexTemplate = 3004
    <ma_Description("Proforma_template")> ProformaTemplate = 3005
    <ma_Description("Proforma_annex_template")> ProformaAnnexTemplate = 3006
    <ma_Description("Credit_note_template")> CreditNoteTemplate = 3007
    <ma_Description("Credit_note_annex_template")> CreditNoteAnnexTemplate = 3008
    <ma_Description("Electronic_credit_note_templat")> ElectronicCreditNoteTemplate = 3009
    <ma_Description("Electronic_credit_note_annex_t")> ElectronicCreditNoteAnnexTemplate = 3010
    <ma_Description("Invoice_overview_template")> InvoiceOverviewTemplate = 3011
  End Enum

  ''' <summary>
  ''' Keys start at 4000, matching PARPARGR.PriceLists.
  ''' </summary>
  Public Enum PRICELISTS As Long
    <ma_Description("Export_path")> ExportPath = 4000
    <ma_Description("Retrieve_path")> RetrievePath = 4001
  End Enum
#Disable Warning BC42304 ' Onderbroken XML-commentaar: een enkele '&' is op ongeldige wijze aanwezig in een XML-naam. Als u een teken '<' of '&' als letterlijke tekst wilt opnemen<!-- -->, moet u deze in XML-codering opgeven als '<' of '&amp;'.
  ''' <summary>
  ''' Parameters related to UBL
  ''' </summary>
  Public Enum UBL As Long
    ''' <summary>
    ''' Keys start at 5000, matching PARPARGR.UBL.
    ''' </summary>
    <ma_Description("Own_company_id")> OwnCompanyId = 5000
    <ma_Description("Send_with_details")> SendWithDetails = 5001
  End Enum
#Enable Warning BC42304 ' Onderbroken XML-commentaar: een enkele '&' is op ongeldige wijze aanwezig in een XML-naam. Als u een tekst '<' of '&' als letterlijke tekst wilt opnemen<!-- -->, moet u deze in XML-codering opgeven als '<' of '&amp;'.
End Namespace
