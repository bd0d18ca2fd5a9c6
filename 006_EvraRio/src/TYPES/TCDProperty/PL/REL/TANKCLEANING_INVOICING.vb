' GUID-formatted string constants for tank-cleaning invoicing: quantity and percentage discounts,
' group membership, electronic invoicing and its e-mail, payment condition and days, and free and
' weighed quantities.
Namespace TYPES.TCDProperty.PL.REL
    Public Class TANKCLEANING_INVOICING
        Public Const QuantityDiscount As String = "{DBC3675D-0113-4B47-8ACE-EA80262FA216}"
        Public Const InGroup As String = "{64F2BD33-2A61-4CBB-8D15-5A5711F34784}"
        Public Const PercentageDiscount As String = "{DA1C36FD-3E05-4AC7-98C9-FE3E0B361D59}"
        Public Const ElectronicInvoice As String = "{DAE5688D-556F-490D-8639-0D0154EF3606}"
        Public Const ElectronicInvoiceEmail As String = "{42D0B636-FA37-47A5-B824-4B96CF9FD4EE}"
        ''' <summary>
        ''' This key is distinct from INVOICING_INFO.PaymentCondition, which has its own GUID.
        ''' </summary>
        Public Const PaymentCondition As String = "{B0558F3D-B653-4B11-970A-B14729004B00}"
        Public Const PaymentDays As String = "{9AC1D0DA-DD02-43EB-87FC-5F9086FAE545}"
        Public Const FreeQuantity As String = "{1502DD7A-CDB0-4C33-99AA-7E943CF819C0}"
        Public Const WeighQuantity As String = "{636E67B8-63D1-4586-A983-8AB96C1EABE2}"
    End Class
End Namespace
