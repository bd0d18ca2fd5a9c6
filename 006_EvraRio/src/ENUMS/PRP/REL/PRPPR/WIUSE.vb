Imports WellaVan.ATTRIBUTES
Imports WellaVan.ATTRIBUTES.EXT
Imports LyMNM_NET45.LyMNM00

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Wiuse
    ''' </summary>
    <ma_Description("Wiuse")>
    Public Enum WIUSE As Long

        ''' <summary>
        ''' OES_price_based_on_OEM
        ''' </summary>
        <ma_Description("OES_price_based_on_OEM")>
        OESPriceBasedOnOEM = 10600

        ''' <summary>
        ''' Enable_informex
        ''' </summary>
        <ma_Description("Enable_informex")>
        EnableInformex = 10601

        ''' <summary>
        ''' Can_order
        ''' </summary>
        <ma_Description("Can_order")>
        CanOrder = 10602

        ''' <summary>
        ''' Hide_prices
        ''' </summary>
        <ma_Description("Hide_prices")>
        HidePrices = 10603

        ''' <summary>
        ''' Is_WACS_Customer
        ''' </summary>
        <ma_Description("Is_WACS_Customer")>
        IsWACSCustomer = 10604

        ''' <summary>
        ''' Single_brand
        ''' </summary>
        <ComponentModel.Description("Single brand")>
        SingleBrand = 10605

        ''' <summary>
        ''' Single_brand_short_code
        ''' </summary>
        <ma_Description("Single_brand_short_code")>
        SingleBrandShortCode = 10606

        ''' <summary>
        ''' Order_at_specific_supplier
        ''' </summary>
        <ma_Description("Order_at_specific_supplier")>
        OrderAtSpecificSupplier = 10607

        ''' <summary>
        ''' Specific_supplier_id
        ''' </summary>
        <ma_Description("Specific_supplier_id")>
        SpecificSupplierId = 10608

        ''' <summary>
        ''' Is_RenleTor_Customer
        ''' </summary>
        <ma_Description("Is_RenleTor_Customer")>
        IsRenleTorCustomer = 10609

        ''' <summary>
        ''' CategoryId
        ''' </summary>
        <ma_Description("Category_Id")>
        CategoryId = 10610

        ''' <summary>
        ''' Current_version
        ''' </summary>
        <ma_Description("Current_version")>
        CurrentVersion = 10611

        ''' <summary>
        ''' Multiple_brand_selection
        ''' </summary>
        <ma_Description("Multiple_brand_selection")>
        MultipleBrandSelection = 10612

        ''' <summary>
        ''' Hide_price_lists
        ''' </summary>
        <ma_Description("Hide_price_lists")>
        HidePriceLists = 10613

        ''' <summary>
        ''' Can_download_replacements
        ''' </summary>
        <ma_Description("Can_download_replacements")>
        CanDownloadReplacements = 10614

        ''' <summary>
        ''' Can_download_properties
        ''' </summary>
        <ma_Description("Can_download_properties")>
        CanDownloadProperties = 10615

        ''' <summary>
        ''' Show bruto for export customer
        ''' </summary>
        <ComponentModel.Description("Show bruto for export customer")>
        ShowBrutoForExport = 10616

        ''' <summary>
        ''' Wiuse login email
        ''' </summary>
        <ComponentModel.Description("Wiuse login email")>
        WiuseLoginEMail = 10617

    End Enum
End Namespace
