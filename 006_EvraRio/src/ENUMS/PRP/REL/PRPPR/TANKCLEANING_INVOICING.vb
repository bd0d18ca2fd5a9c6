Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' TankCleaning_invoicing
    ''' </summary>
    <ma_Description("TankCleaning_invoicing")>
    Public Enum TANKCLEANING_INVOICING As Long

        ''' <summary>
        ''' Quantity_discount
        ''' </summary>
        <ma_Description("Quantity_discount")>
        QuantityDiscount = 30600

        ''' <summary>
        ''' In_Group
        ''' </summary>
        <ma_Description("In_Group")>
        InGroup = 30601

        ''' <summary>
        ''' Percentage_discount
        ''' </summary>
        <ma_Description("Percentage_discount")>
        PercentageDiscount = 30602

        ''' <summary>
        ''' Electronic_invoice
        ''' </summary>
        <ma_Description("Electronic_invoice")>
        ElectronicInvoice = 30603

        ''' <summary>
        ''' Electronic_invoice_email
        ''' </summary>
        <ma_Description("Electronic_invoice_email0")>
        ElectronicInvoiceEmail = 30604

        ''' <summary>
        ''' Payment_condition
        ''' </summary>
        <ma_Description("Payment_condition0")>
        PaymentCondition = 30605

        ''' <summary>
        ''' Payment_days
        ''' </summary>
        <ma_Description("Payment_days")>
        PaymentDays = 30606

        ''' <summary>
        ''' Free_quantity
        ''' </summary>
        <ma_Description("Free_quantity")>
        FreeQuantity = 30607

        ''' <summary>
        ''' Weigh_quantity
        ''' </summary>
        <ma_Description("Weigh_quantity")>
        WeighQuantity = 30608
    End Enum
End Namespace
