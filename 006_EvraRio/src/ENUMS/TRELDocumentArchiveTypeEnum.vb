' Document archive types stored as Short; members without values continue the count, so
' ExternalOffer is 3, OrderConfirmation 4, Invoice 5, CreditNote 6, and KeepOrCancelRequest
' follows DeliveryStop as 11.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS
  Public Enum TRELDocumentArchiveTypeEnum As Short
    <ma_Description("Undefined")> Undefined = 0
    <ma_Description("Offer")> Offer = 1
    <ma_Description("_Order")> Order = 2
    <ma_Description("External_offer")> ExternalOffer
    <ma_Description("Order_confirmation")> OrderConfirmation
    <ma_Description("Invoice")> Invoice
    <ma_Description("Credit_Note")> CreditNote
    <ma_Description("Delivery_Stop")> DeliveryStop = 10  'Is a LOG document
    <ma_Description("Keep_or_Cancel_Request")> KeepOrCancelRequest 'Is a LOG document
    <ma_Description("Delivery_Note")> DeliveryNote = 15  'Is a LOG document 'UBL 
    ''' <summary>
    ''' ThirdParty1 is set apart at 100, above the other types, which reach at most 15.
    ''' </summary>
    <ma_Description("Third_party_1")> ThirdParty1 = 100
  End Enum
End Namespace
#End If
