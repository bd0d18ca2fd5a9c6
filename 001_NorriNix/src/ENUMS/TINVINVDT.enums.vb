' Invoice document types, each with an ma_Description key, and the two document classes.
Namespace ENUMS

  Public Enum TINVDocumentTypesEnum As Long
    <ma_Description("Undefined")> cUndefined = 0
    <ma_Description("Invoice")> cInvoice = 1
    <ma_Description("Invoice_annex")> cInvoiceAnnex = 2
    <ma_Description("Credit_note")> cCreditnote = 3
    ''' <summary>
    ''' cCreditnoteAnnex is 6 because 4 and 5 are taken by the proforma members below, so source
    ''' order differs from numeric order.
    ''' </summary>
    <ma_Description("Credit_note_annex")> cCreditnoteAnnex = 6
    <ma_Description("Proforma")> cProforma = 4
    <ma_Description("Proforma_annex")> cProformaAnnex = 5
  End Enum
  Public Enum TINVDocumentClassEnum As Short
    cDocument = 1
    cAnnex = 2
  End Enum

End Namespace
