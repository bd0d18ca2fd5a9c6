' Sales property codes; members without values count up from the previous one, so CreditLimit
' through Valuta are 10211 to 10213 and the two e-mail members 10216 and 10217.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("Sales_information")>
  Public Enum SALES As Long
    <ma_Description("Representative")> Representative = 10210
    <ma_Description("Credit_limit")> CreditLimit
    <ma_Description("Order_Warning")> OrderWarning
    <ma_Description("Valuta")> Valuta
    <ma_Description("Prepayment")> PrePayment = 10214
    <ma_Description("Electronic_invoice")> ElectronicInvoice = 10215
    <ma_Description("Electronic_invoice_email0")> ElectronicInvoiceEMail
    <ma_Description("Electronic_order_email")> ElectronicOrderEMail
    <ma_Description("Standard_delivery_period")> StandardDeliveryPeriod = 10219
    ''' <summary>
    ''' Jumps to 10900 because 10220 onward belongs to LOG_INFO; KeepCancelExpirePeriod and
    ''' IdentificationUID follow as 10901 and 10902.
    ''' </summary>
    <ma_Description("Internal_Order_Email")> InternalOrderEmail = 10900
    <ma_Description("Keep_Cancel_expire_period")> KeepCancelExpirePeriod
    <ma_Description("Identification_UID")> IdentificationUID
  End Enum
End Namespace
#End If
