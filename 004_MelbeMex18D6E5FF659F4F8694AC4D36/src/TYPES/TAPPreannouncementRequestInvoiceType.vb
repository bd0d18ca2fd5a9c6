' Invoice record for a preannouncement request, holding cost, price and VAT amounts plus a
' collection of detail entries.
Namespace TYPES
    Public Class TAPPreannouncementRequestInvoiceType
        Public Property InvoiceNumber As String
        Public Property CreatedDate As Date
        Public Property Currency As String
        Public Property InvoiceType As String
        Public Property InvoiceCost As Decimal
        Public Property AdminCost As Decimal
        Public Property WasteCost As Decimal
        Public Property GrossPrice As Decimal
        Public Property NettPrice As Decimal
        Public Property Vat As Decimal
        Public Property TotalInvoicePrice As Decimal
        ''' <summary>
        ''' As New creates the detail collection with each instance, so it starts non-Nothing until
        ''' something assigns over it.
        ''' </summary>
        Public Property TEIFInvoiceDetailCollObs As New TAPPreannouncementRequestInvoiceDetailCollobsType
    End Class
End Namespace
