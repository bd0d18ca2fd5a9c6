' Named GUID string constants for order-detail properties: preferred delivery date, customer
' purchase order and line references, purchase order maximum and cycle days, call-order marking
' and three ETA values.
Namespace TYPES.TCDProperty.PL.ORD
    Public Class ORDERDETAIL

        Public Const PreferredDeliveryDate = "{EABDF272-06D1-4EE6-BB07-472AA3D93F09}"
        Public Const POCustomer = "{BBAE8034-E7FB-4E69-B3D3-5130EB764912}"
        Public Const POLineCustomer = "{40845D5C-4CAC-430E-B787-6CE852C1489B}"
        Public Const MaxOnPurchaseOrder = "{690D8F91-B659-4C0F-89A3-89FB5D4A6DE0}"
        Public Const PurchaseCycleDays = "{D09B6B29-6054-49B1-974F-04F5D64E01BE}"
        Public Const IsCallOrderLine = "{6B25DFAE-AFE3-4F31-B3E0-282B4FEB1A0B}"
        Public Const ActualETA = "{F4226DD7-D0CC-48DD-90B2-A51A93EF1B33}"
        Public Const PreviousETA = "{EFF7F28F-6238-4491-8E3A-259C6CF6BBB5}"
        Public Const LastETAUpdate = "{071D7443-479B-498B-8FAC-73B587531F99}"
    End Class
End Namespace
