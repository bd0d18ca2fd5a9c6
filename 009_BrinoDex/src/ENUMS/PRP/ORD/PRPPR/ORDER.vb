Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    ''' <summary>
    ''' Values start at 50000, the ORDER group number, in blocks with gaps between them: 50000-50005
    ''' for creation, update and delivery, 50020, 50050-50060 for pricing, 50070-50072 for
    ''' surcharge, and 50300.
    ''' </summary>
    <Description("Order information")> Public Enum ORDER As Long

        ''' <summary>
        ''' Project sits at offset 0, so its value equals the ORDER group number 50000.
        ''' </summary>
        <Description("Project")> Project = 50000
        <Description("Creation date and time")> CreationDateTime = 50001
        <Description("Creation user")> CreationUser = 50002
        <Description("Last updated date and time")> LastUpdatedDateTime = 50003
        <Description("Last updated user")> LastUpdatedUser = 50004
        <Description("Preferred delivery date")> PreferredDeliveryDate = 50005
        ''' <summary>
        ''' IsCallOrder stands alone at 50020, so 50006-50019 and 50021-50049 are free.
        ''' </summary>
        <Description("Is Call Order")> IsCallOrder = 50020
        ''' <summary>
        ''' Pricing values are not contiguous: 50052-50054 and 50056-50059 are unused.
        ''' </summary>
        <Description("Special Price Group")> SpecialPriceGroup = 50050
        <Description("Discount on order")> OrderDiscount = 50051
        <Description("Transport Cost)")> TransportCost = 50055
        <Description("Reorder (no transport cost)")> ReorderNoTransportCost = 50060
        ''' <summary>
        ''' The three surcharge values run without gaps in the order flag, description, percentage.
        ''' </summary>
        <Description("Activate Surcharge")> SurchargeActive = 50070
        <Description("Surcharge Description")> SurchargeDescription = 50071
        <Description("Surcharge Percentage")> SurchargePercentage = 50072
        ''' <summary>
        ''' RemarkDriver at 50300 is the highest value, well apart from the surcharge block that
        ''' ends at 50072.
        ''' </summary>
        <Description("Remark Driver")> RemarkDriver = 50300

    End Enum
End Namespace
