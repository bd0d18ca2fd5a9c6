' Enums for invoice header state, invoice type, list view, credit note handling, own copy mode,
' header flags, credit note link state and parameters mode. Several of them attach an
' ma_Description key to each member next to its number. All are Long except the copy mode, credit
' note link state and parameters mode, which are Short.
Namespace ENUMS
  Public Enum TINVInvoiceStateEnum As Long
    <ma_Description("None")> None = 0
    <ma_Description("Open")> cOpen = 1
    <ma_Description("Communicated")> cCommunicated = 2
    <ma_Description("Payed")> cPayed = 3
    <ma_Description("Exported")> cExported = 4
  End Enum

  ''' <summary>
  ''' InvoiceTypeEnum and TINVInvoiceType2Enum have the same names and values, so a number converted
  ''' from one to the other keeps its meaning.
  ''' </summary>
  Public Enum InvoiceTypeEnum As Long
    <ma_Description("None")> None = 0
    <ma_Description("Invoice")> Invoice = 1
    <ma_Description("Credit_note")> Creditnote = 2
    <ma_Description("Proforma")> Proforma = 3
  End Enum

  Public Enum TINVInvoiceType2Enum As Long
    <ma_Description("None")> None = 0
    <ma_Description("Invoice")> Invoice = 1
    <ma_Description("Credit_note")> Creditnote = 2
    <ma_Description("Proforma")> Proforma = 3
  End Enum

  Public Enum TINVInvoiceViewEnum As Long
    Undifined = 0
    OpenInvoices = 1
    OpenCreditnotes = 2
    ActiveProformas = 3
    SearchByNumber = 4
    SearchByRange = 5
  End Enum

  Public Enum TINVCreditNoteTypeEnum As Long
    <ma_Description("None")> None = 0
    <ma_Description("On_invoice")> cOnInvoice = 1
    <ma_Description("Recreate_to_same_customer")> cRecreateToSameCustomer = 2
    <ma_Description("Recreate_to_other_customer")> cRecreateToOtherCustomer = 3
    <ma_Description("On_invoice_lines")> cOnInvoiceLines = 4
    <ma_Description("On_invoice_lines_recreate_to_same_customer")> cOnInvoiceLinesRecreateToSameCustomer = 5
  End Enum

  ''' <summary>
  ''' Members have no explicit values, so they count up from 0: Print is 0, Email is 1, and so on
  ''' through EmailAnnexOnly at 6.
  ''' </summary>
  Public Enum TINVOwnCopyModeEnum As Short
    Print
    Email
    NoAction
    PrintInvoiceOnly
    PrintAnnexOnly
    EmailInvoiceOnly
    EmailAnnexOnly
  End Enum

  ''' <summary>
  ''' Each member is a single bit, so members can be combined with Or; for example, Printed Or
  ''' Published gives 5, and None 0 means no bit is set.
  ''' </summary>
  Public Enum TINVInvoiceHeaderFlagset1 As Long
    <ma_Description("None")> None = 0         'NoFlagset
    <ma_Description("Printed")> Printed = 1        'bit 0
    <ma_Description("Emailed")> Emailed = 2
    <ma_Description("Published")> Published = 4
    <ma_Description("Exported")> Exported = 8
  End Enum


  Public Enum TINVINVCNLNKStateEnum As Short
    <ma_Description("None")> None = 0
    <ma_Description("Open")> cOpen = 1
    ''' <summary>
    ''' This member is named cPrinted, but its description key is Credited.
    ''' </summary>
    <ma_Description("Credited")> cPrinted = 2
  End Enum

  Public Enum TINVParametersModeEnum As Short
    cUndefined = 0
    cInvoice = 1
    cProforma = 2
    cCreditnoteInvoice = 3
    cCreditnoteOrder = 4
  End Enum

End Namespace
