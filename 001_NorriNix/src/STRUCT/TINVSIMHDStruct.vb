' Serializable value record for one invoice header, holding the number, the type and status codes,
' customer and invoice pointers each split into table, code and id, totals, dates, export tracking
' and payment text.
Namespace STRUCT
    <Serializable> Public Structure TINVSIMHDStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldInvoiceId As Long
        Public Property fldInvoiceNr As String
        Public Property fldTBL_INVTY00 As Long
        Public Property fldRELCustPointerTable As String
        Public Property fldRELCustPointerCd As String
        Public Property fldRELCustPointerId As Long
        Public Property fldRELInvPointerTable As String
        Public Property fldRELInvPointerCd As String
        Public Property fldRELInvPointerId As Long
        Public Property fldTBL_INVST00 As Long
        ''' <summary>
        ''' Totals are Decimal, so they stay exact in base ten, and nothing here makes the inclusive
        ''' total equal the exclusive total plus VAT.
        ''' </summary>
        Public Property fldTotalExclVat As Decimal
        Public Property fldTotalInclVat As Decimal
        Public Property fldTotalDiscount As Decimal
        Public Property fldTotalVat As Decimal
        ''' <summary>
        ''' Date is a non-nullable value type, so an unset invoice, payment, expiry or export date
        ''' reads as 1/1/0001 rather than Nothing.
        ''' </summary>
        Public Property fldInvoiceDate As Date
        Public Property fldPaymentDate As Date
        Public Property fldExpireDate As Date
        Public Property fldExported As String
        Public Property fldExportId As Long
        Public Property fldExportDateTime As Date
        Public Property fldPaymentNotice As String
        Public Property fldCardId As String
        Public Property fldTransactionInfo As String
        Public Property fldComment As String
        Public Property fldDummy_200 As String
    End Structure
End Namespace
