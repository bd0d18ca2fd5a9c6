' Maps the header fields of a FENVODORORDER order to fixed GUID-string keys. Callers refer to a
' field by these names instead of repeating the literals. Option Strict On blocks implicit
' narrowing conversions.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD

    Public Class FENVODORORDER
        ''' <summary>
        ''' These are Const, so their values are compiled into any assembly that uses them. Changing
        ''' one needs those assemblies to be rebuilt.
        ''' </summary>
        Public Const MessageTypeID As String = "{C93AF93D-E7E9-404C-9352-F77BC878F7B7}"
        Public Const BusinessUnitID As String = "{8A813EEF-4EC2-4E13-B99E-9A89FCA2861A}"
        Public Const SupplierID As String = "{05A92173-4828-4406-AA2D-4E22677500BE}"
        Public Const SupplierSiteID As String = "{E72E5DFC-1651-495D-A505-C4093E7D4849}"
        Public Const OrderedDate As String = "{7EC7EE2B-2371-49A7-8681-00EF192E252E}"
        Public Const PONumber As String = "{104A8DE8-BE38-4E2D-854A-D45449B4C3DD}"
        Public Const POHeaderTextMessage As String = "{C8C6BC68-6C53-442A-B24A-5BCA8D1370CC}"
        Public Const OrderType As String = "{454DC3A4-6BF7-4E9D-BC1C-D92A36A70CC8}"
    End Class

End Namespace
