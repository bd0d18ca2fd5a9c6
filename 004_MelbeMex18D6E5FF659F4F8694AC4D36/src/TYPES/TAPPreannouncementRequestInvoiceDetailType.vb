' Plain data holder for one invoice detail line made only of auto-implemented properties. It has
' no base class, no change notification and no Clear, so Strings default to Nothing and Decimals
' to 0.
Namespace TYPES
''' <summary>
''' Data class type for preannouncement invoice detail
''' </summary>
Public Class TAPPreannouncementRequestInvoiceDetailType

    Public Property PartNumber As String
    Public Property PartDelivered As String
    Public Property PartDescription As String
    Public Property OrderNumber As String
    Public Property QuantityOrdered As Decimal
    Public Property QuantityDelivered As Decimal
    Public Property QuantityBackOrdered As Decimal
    Public Property VAT As String
    Public Property Discount As Decimal
    Public Property PositionText As String
    Public Property InvoiceText As String
    Public Property GrossValue As Decimal
    Public Property NetValue As Decimal
    Public Property TotalValue As Decimal
    ''' <summary>
    ''' Deposit and DirectDelivery are Strings, unlike the Decimal quantity, value, weight and
    ''' volume fields. They are stored as given.
    ''' </summary>
    Public Property Deposit As String
    Public Property Weight As Decimal
    Public Property Volume As Decimal
    Public Property Comment As String
    Public Property CountryOfOrigin As String
    Public Property DirectDelivery As String

End Class
End Namespace
