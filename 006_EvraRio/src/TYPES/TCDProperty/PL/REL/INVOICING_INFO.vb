' Collects GUID-formatted string constants naming invoicing settings. They cover VAT, rounding,
' how invoices are split, collected and merged, period and payment terms, and minimum daily
' revenue. They also cover transport cost, pick-up, order collection, back-order information,
' report number, last invoice date and FTP access. Callers use them by qualified name; as Const
' values they are built into the calling assembly.
Namespace TYPES.TCDProperty.PL.REL
    Public Class INVOICING_INFO
        Public Const VatCode As String = "{FE8619AB-982E-4EEC-A679-00479019A62E}"
        Public Const VatType As String = "{EF880705-FE23-410F-8538-6A8302523D9D}"
        Public Const UseRoundingSystem As String = "{EDFFB6A6-A349-4303-8625-CE71C6E43257}"
        Public Const RoundingFactor As String = "{65D6FC83-6901-499C-9C39-E6D50F5C3074}"
        Public Const InvoicePerOrder As String = "{08F5D31E-A2F6-4614-B652-5633D7DCCFBF}"
        Public Const InvoicePerColli As String = "{AE31AF45-BAEF-40B2-B3FF-3995FE343146}"
        Public Const InvoiceCollection As String = "{6599155A-9B39-46BA-A9AE-5AD0F8145067}"
        Public Const MergeInvoice As String = "{2A8B9610-ED29-420F-B454-1C8AA1119160}"
        Public Const InvoicePeriod As String = "{E23616AC-8456-4559-95C1-7D9B170241FA}"
        ''' <summary>
        ''' PaymentCondition is also declared in TANKCLEANING_INVOICING with a different GUID, so
        ''' the two are not interchangeable.
        ''' </summary>
        Public Const PaymentCondition As String = "{2C6CFE05-E072-42A2-B1FB-0E6CF6F87D42}"
        Public Const MinRevenuePerDay As String = "{C86F8ABC-E523-4025-BB0A-B24D48BF939D}"
        Public Const TransportCost As String = "{5761AB5C-6AF7-4210-9849-29388D54691C}"
        Public Const FixTransportCost As String = "{58C7EB43-B282-4BFA-BD58-F300C856542E}"
        Public Const PickUp As String = "{6A0270DF-EDC6-4716-A77F-6ABACC18BC72}"
        Public Const OrderCollection As String = "{EB369CCE-DE62-4247-8425-42EFEB453112}"
        Public Const BackOrderInfoWithInvoice As String = "{D032539B-036D-4176-9CEC-32A7200EAAB0}"
        Public Const InvoiceReportNumber As String = "{3C477E82-C7D3-4B34-A40F-1F06EA1D78E7}"
        Public Const LastInvoiceDate As String = "{ED8FFDD8-8862-4DC9-AF8B-F6FE94BAD5B3}"

        ''' <summary>
        ''' These FTP constants share their names with the ones in DELIVERY but not their values.
        ''' </summary>
        Public Const FTPPath As String = "{8BBF501C-B90A-4466-B927-CB5FB77FDA22}"
        Public Const FTPUser As String = "{3B56A756-A11D-49A9-8DBC-5659A521DDCC}"
        Public Const FTPPassword As String = "{BF283846-7BCD-4EAA-B78C-F91F9B94003B}"

    End Class
End Namespace
