' Builds a lookup from price-calculation event identifiers to display texts. The FlowDescription
' constructor creates one GLBInfoType per constant in PriceCalculation, fills its InfoDescription
' and InfoHelp from the project resources, and adds it to InfoDictionary keyed by the constant's
' GUID string. A caller holding an event GUID can then fetch its text. All 24 constants are
' registered exactly once, so adding an event means adding both a constant and a matching entry
' here. Instances share no state: each gets its own dictionary, filled at construction.
Imports NorriNix.CD.TCDPriceCalculationFlow
Imports WellaVan.TYPES


Namespace CD.TCDPriceCalculationFlow

  '= A list of possible events within the ordering process
  '= Add a property for every possible event within  the ordering process
  '= Add a property for the description of this step to the list
  '= Description must be the GUID.


  Public Class FlowDescription
    ''' <summary>
    ''' The public setter lets a caller swap the whole dictionary. The initializer runs before the
    ''' rest of the constructor body, so the Add calls below always have a dictionary to fill.
    ''' </summary>
    Public Property InfoDictionary As New Dictionary(Of String, GLBInfoType)
    ''' <summary>
    ''' Every Add is checked for key collisions by Dictionary. If two GUID strings in
    ''' PriceCalculation were equal, this constructor would throw ArgumentException and no
    ''' FlowDescription could be created.
    ''' </summary>
    Public Sub New()
      Dim pvGLBInfo = New GLBInfoType
      ' Each entry follows the same pattern: a new info object, a description and help text read
      ' from the resources, then Add under the event's GUID. The texts are read at construction,
      ' so the UI culture current at that moment decides their language.
      pvGLBInfo.InfoDescription = My.Resources._Value
      pvGLBInfo.InfoHelp = My.Resources.Calculated_value
      ' A GUID not added here is absent from the dictionary, and the Dictionary indexer throws
      ' KeyNotFoundException for it.
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.Value, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Exchange_Rate_used
      pvGLBInfo.InfoHelp = My.Resources.Difference_in_currency_between
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.ExchangeRateUsed, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_invoice_group_found_for_spe
      pvGLBInfo.InfoHelp = My.Resources.Check_invoice_group_for_the_sp
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoInvoiceGroupFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Invoice_group_found_for_specif
      ' An empty help string is used for events that are given no follow-up guidance; the other
      ' entries set to an empty string work the same way.
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.InvoiceGroupFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources._Manual_changed_invoice_group
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.InvoiceGroupOverruled, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources._Unknown_invoice_group_Default
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.UnknownInvoiceGroup, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Article_has_fix_price_This_pri
      ' FixPrice reuses the help resource of NoInvoiceGroupFound rather than having one of its
      ' own.
      pvGLBInfo.InfoHelp = My.Resources.Check_invoice_group_for_the_sp
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.FixPrice, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Article_has_no_fix_price_Dynam
      pvGLBInfo.InfoHelp = My.Resources.If_fixed_price_is_required_ple
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoFixPrice, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_check_on_fix_price_Routine_
      ' FixPriceBypassed takes a separate resource, If_fixed_price_is_required_ple0, not the one
      ' NoFixPrice uses.
      pvGLBInfo.InfoHelp = My.Resources.If_fixed_price_is_required_ple0
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.FixPriceBypassed, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Region_Found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.RegionFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_region_could_be_found_for_t
      pvGLBInfo.InfoHelp = My.Resources.Please_add_region_in_property_
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoRegionFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Purchase_price_found_The_suppl
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.PurchasePriceFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_Purchase_price_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoPurchasePriceFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Sales_price_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.SalesPriceFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_sales_price_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoSalesPriceFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Article_price_group_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.ArticlePriceGroupFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_article_price_group_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoArticlePriceGroupFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Price_could_not_be_found_Repos
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoReposPathFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Path_to_Purchase_prices_not_fo
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.PathToPurchasePriceNotFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_active_purchase_version_fou
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoActivePurchaseVersionFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_Int_article_code
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoIntArticleCode, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Path_to_sales_price_not_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.PathToSalesPriceNotFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.No_active_sales_version_found
      pvGLBInfo.InfoHelp = ""
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.NoActiveSalesVersionFound, pvGLBInfo)

      pvGLBInfo = New GLBInfoType
      pvGLBInfo.InfoDescription = My.Resources.Order_discount_of
      pvGLBInfo.InfoHelp = ""
      ' OrderDiscount is the last of the 24 entries, which gives one entry per PriceCalculation
      ' constant.
      InfoDictionary.Add(BINVPricingGroupInfoSLA.PriceCalculation.OrderDiscount, pvGLBInfo)

    End Sub
  End Class
End Namespace

Namespace CD.TCDPriceCalculationFlow.BINVPricingGroupInfoSLA

  ''' <summary>
  ''' These constants are the keys of InfoDictionary. Const string values are compiled into calling
  ''' code, so other assemblies keep an old value until they are rebuilt.
  ''' </summary>
  Public Class PriceCalculation
    Public Const Value As String = "{8E956A49-63B1-4535-A417-E15B2F1E3013}"
    Public Const ExchangeRateUsed As String = "{0A053FDE-5641-4FA0-92F0-88969BAF565E}"
    Public Const NoInvoiceGroupFound As String = "{10223F30-7BCF-457F-A39C-EDFC6C919D0C}"
    Public Const InvoiceGroupFound As String = "{B41E9742-9566-46AB-A780-131900C3FB15}"
    Public Const InvoiceGroupOverruled As String = "{B2113B6A-B6F4-4F5C-B6CD-FA66C94877EE}"
    Public Const UnknownInvoiceGroup As String = "{4C282249-1C57-4B67-9C42-4DD5598DAA5B}"
    Public Const FixPrice As String = "{DA271584-961E-43B1-B88B-E7F9E7632211}"
    Public Const NoFixPrice As String = "{F2AA0BB4-DB03-4625-BEF4-683370792D56}"
    Public Const FixPriceBypassed As String = "{493FCBA8-97C3-4713-9AAE-B184FF48FDE0}"
    Public Const RegionFound As String = "{42B3A270-0193-4130-B337-97440BD9CF50}"
    Public Const NoRegionFound As String = "{33A2255F-0896-4378-BCE0-6C60D1F6BD8D}"
    Public Const PurchasePriceFound As String = "{519D6FE5-9E1F-4CC4-9F24-73D61F637AAE}"
    Public Const NoPurchasePriceFound As String = "{A990643C-8778-450B-B11F-953E3973EC2A}"
    Public Const SalesPriceFound As String = "{8B8B94E8-9D62-48B1-BFDB-3250FA4A8A54}"
    Public Const NoSalesPriceFound As String = "{6BFC26F9-E573-4ED1-B105-26CABA6DD934}"
    Public Const ArticlePriceGroupFound As String = "{64981A07-9744-4CBD-BCEC-86B6EA89B855}"
    Public Const NoArticlePriceGroupFound As String = "{08384220-2FC6-4EE2-A3F4-565ACAF88D8C}"
    Public Const NoReposPathFound As String = "{2B5F4CAC-485D-4D33-B224-E44445CABAC2}"
    Public Const PathToPurchasePriceNotFound As String = "{2384DBF7-BB8E-43B8-9792-5FEA6EBFB37A}"
    Public Const NoActivePurchaseVersionFound As String = "{1224094A-96C2-4687-B29E-118011501F56}"
    Public Const NoIntArticleCode As String = "{329329FA-5968-496C-86AC-8A435C022A7B}"
    Public Const PathToSalesPriceNotFound As String = "{3141C99B-3164-4F87-B647-ABCFFF432966}"
    Public Const NoActiveSalesVersionFound As String = "{467B280A-877F-4304-A63B-E58DE1AA9911}"
    Public Const OrderDiscount As String = "{1D07B0F1-84D1-41AD-BB37-15B31103391E}"
  End Class

End Namespace
