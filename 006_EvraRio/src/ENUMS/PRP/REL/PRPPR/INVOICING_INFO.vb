#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Explicit values start sub-blocks, and members in between take the next number. So VatType is
  ''' 10501, InvoicePeriod 10515, MergeInvoice 10516, FixTransportCost 10532, OrderCollection 10541
  ''' and FTPPassword 10555.
  ''' </summary>
  <ma_Description("Invoicing_information")>
  Public Enum INVOICING_INFO As Long
    <ma_Description("VAT_code")> VatCode = 10500
    <ma_Description("VAT_Type")> VatType
    ''' <summary>
    ''' RoundingFactor follows at 10506, which leaves 10502 to 10504 free after VatType.
    ''' </summary>
    <ma_Description("Use_Rounding_System")> UseRoundingSystem = 10505
    <ma_Description("Rounding_factor")> RoundingFactor
    ''' <summary>
    ''' InvoicePerColli takes 10511. A member appended after it would take 10512 without moving any
    ''' later key, because the next sub-block restarts explicitly at 10514.
    ''' </summary>
    <ma_Description("Invoice_Per_Order")> InvoicePerOrder = 10510
    <ma_Description("Invoice_Per_Colli")> InvoicePerColli
    <ma_Description("Collect_Invoice")> InvoiceCollection = 10514
    <ma_Description("Invoice_Period")> InvoicePeriod
    <ma_Description("Merge_Manual_Invoices")> MergeInvoice
    ''' <summary>
    ''' PaymentCondition stands alone, so 10521 to 10529 are free before the revenue block.
    ''' </summary>
    <ma_Description("Payment_Condition")> PaymentCondition = 10520
    <ma_Description("Min_Revenue_Per_Day")> MinRevenuePerDay = 10530
    <ma_Description("Transport_Cost")> TransportCost
    <ma_Description("Fix_Transport_Cost")> FixTransportCost
    <ma_Description("Pick_Up_Default")> PickUp = 10540
    <ma_Description("Collect_orders_Default")> OrderCollection
    ''' <summary>
    ''' InvoiceReportNumber through FTPPath take 10551 to 10553 by position. A sub-block that
    ''' outgrows its gap gives duplicate values without any error, because VB accepts equal enum
    ''' values.
    ''' </summary>
    <ma_Description("Backorder_info_on_invoice")> BackOrderInfoWithInvoice = 10550
    <ma_Description("Invoice_Report_Number")> InvoiceReportNumber
    <ma_Description("Last_Invoice_Date")> LastInvoiceDate
    <ma_Description("FTP_Path")> FTPPath
    <ma_Description("FTP_User")> FTPUser
    <ma_Description("FTP_Password")> FTPPassword

  End Enum
End Namespace
#End If
