' Maps the line fields of a PLANMANAGERORDER order to GUID-string keys, including order number,
' position and the original article name and price.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD
    Public Class PLANMANAGERORDERDETAIL
        Public Const OrderNrPlanManager As String = "{5F30788E-968E-44E3-9CD5-A316C1577700}"
        Public Const PositionPlanManager As String = "{383BFD7D-EFB9-4B7D-8B27-7C1137D6A655}"
        Public Const OriginalArticleName As String = "{F2D5C677-6455-4FF9-A0F7-D63925B62ACC}"
        Public Const OriginalSalesPrice As String = "{A8C52739-5FBF-4500-A014-637B16A6308E}"
    End Class
End Namespace
