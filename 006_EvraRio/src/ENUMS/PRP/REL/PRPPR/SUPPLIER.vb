Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Supplier_information
    ''' </summary>
    <ma_Description("Supplier_information")>
    Public Enum SUPPLIER As Long

        ''' <summary>
        ''' Supplier_short_code
        ''' </summary>
        <ma_Description("Supplier_short_code")>
        SupplierShortCode = 20010

    End Enum
End Namespace
