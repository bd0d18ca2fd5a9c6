' Group numbers from 50000 up, each with display text. The values of ORDERDETAIL,
' ORDERPLANNINGDETAIL, RENTWMSORDER, REPAIRORDER and CMR_DELIVERYNOTE equal the first member of
' the like-named PRPPR enum, for example 50100 and PreferredDeliveryDate.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD
    Public Enum PRPGR As Long

        <Description("Order information")> ORDER = 50000
        <Description("Cyclic Order information")> CYCLICORDER = 50001
        <Description("Order detail information")> ORDERDETAIL = 50100
        <Description("Order planning detail information")> ORDERPLANNINGDETAIL = 50900
        <Description("Rent or storage order information")> RENTWMSORDER = 51000
        <Description("Repair order information")> REPAIRORDER = 51100
        <Description("CMR - DELIVERY NOTE")> CMR_DELIVERYNOTE = 52000

    End Enum
End Namespace
