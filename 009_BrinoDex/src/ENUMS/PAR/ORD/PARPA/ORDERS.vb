' Seven keys numbered 2000 to 2006 in the block PARPARGR.Orders opens, so the group value also
' equals the first key, DaysBackForCheck. The Description strings give each key's display text.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum ORDERS As Long

        <Description("Days back for check")> DaysBackForCheck = 2000
        <Description("Check delivery date")> CheckDeliveryDate = 2001
        <Description("Check duplicate tags")> CheckDuplicateTags = 2002
        <Description("Check similar articles")> CheckSimilarArticles = 2003
        <Description("Check percentage")> CheckPercentage = 2004
        <Description("Order numbering")> OrderNumbering = 2005
        <Description("Unlimited order copy")> UnlimitedOrderCopy = 2006

    End Enum
End Namespace
