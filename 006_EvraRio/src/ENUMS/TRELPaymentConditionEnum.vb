' Payment condition choices stored as Short: InvoiceDate 0, an unset field's value, and EndOfMonth
' 1.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS
  Public Enum TRELPaymentConditionEnum As Short
    <ma_Description("Invoice_date")> InvoiceDate = 0
    <ma_Description("End_of_month")> EndOfMonth = 1
  End Enum
End Namespace
#End If
