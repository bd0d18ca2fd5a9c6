#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Implicit values run 10101 to 10105. DistributedBrands is fixed at 10110, leaving 10106 to
  ''' 10109 free.
  ''' </summary>
  <ma_Description("Geographic_information")>
  Public Enum GEOGRAPHIC As Long
    <ma_Description("Longitude")> Longitude = 10100
    <ma_Description("Latitude")> Latitude
    <ma_Description("Pricing_Region")> PricingRegion
    <ma_Description("Shipment_Region")> ShipmentRegion
    <ma_Description("Distribution_Code")> DistributionCode
    ''' <summary>
    ''' TargetDistributionCode repeats DistributionCode's description text. The two members, 10105
    ''' and 10104, can be told apart only by name or value, not by description.
    ''' </summary>
    <ma_Description("Distribution_Code")> TargetDistributionCode
    <ma_Description("Distributed_Brands")> DistributedBrands = 10110
  End Enum
End Namespace
#End If
