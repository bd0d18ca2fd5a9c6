' Maps the header fields of a PLANMANAGERORDER order to GUID-string keys: dates, supplier, vehicle
' data, orderer and comment.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD
    ''' <summary>
    ''' OrderDate, PreferredSupplyDate, Make, Model, LicensePlate and VIN appear in WIUSEORDER too,
    ''' but with different GUIDs. The class named in the reference decides which key is used, so the
    ''' two sets must not be swapped.
    ''' </summary>
    Public Class PLANMANAGERORDER
        Public Const OrderDate As String = "{26534D4B-BC73-4D5B-B63D-B8CB56356CE1}"
        Public Const PreferredSupplyDate As String = "{7F20BB85-87DA-433A-8463-C7D1406720CE}"
        Public Const Supplier As String = "{3ABA9E61-A3FE-408B-A9A9-2C7F5DA03284}"
        Public Const File As String = "{18409F74-D222-46A4-89A5-BBBCDB62AA42}"
        Public Const Make As String = "{0DA095A0-327E-40D7-AFF4-75B0D34A6808}"
        Public Const Model As String = "{D1FFE91A-F0FF-45B4-A8FB-B55F40BE5DD0}"
        Public Const LicensePlate As String = "{FC974C38-33CB-4F93-80B0-80CAB8D255FC}"
        Public Const VIN As String = "{BF87B9F1-6D5C-405E-B6D4-84AF2F69A7A8}"
        Public Const Orderer As String = "{AF6A9A65-516C-45F4-A756-D9592F8DF379}"
        Public Const Comment As String = "{06D99A18-C52D-4E77-BF9F-9F29D4B2D5D7}"
    End Class
End Namespace
