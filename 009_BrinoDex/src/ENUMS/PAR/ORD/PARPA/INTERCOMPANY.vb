Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    ''' <summary>
    ''' Numbered upward from 5000, the InterCompany group value. The settings come in sets of type,
    ''' path, user and password: order target 5002-5005, delivery target 5006-5009, order source
    ''' 5010-5013 and delivery source 5014-5017.
    ''' </summary>
    Public Enum INTERCOMPANY As Long

        ''' <summary>
        ''' CreateOnActivation sits at offset 0, so its value is the group value 5000 itself.
        ''' </summary>
        <Description("Create on activation")> CreateOnActivation = 5000
        <Description("Client UID")> ClientUID = 5001
        ''' <summary>
        ''' In each set of four, the values run in the order type, path, user, password, so the
        ''' password is the type + 3. For example, DeliveryTargetType 5006 gives
        ''' DeliveryTargetPassword 5009.
        ''' </summary>
        <Description("Order target type")> OrderTargetType = 5002
        <Description("Order target path")> OrderTargetPath = 5003
        <Description("Order target user")> OrderTargetUser = 5004
        <Description("Order target password")> OrderTargetPassword = 5005
        <Description("Delivery location target type")> DeliveryTargetType = 5006
        <Description("Delivery target path")> DeliveryTargetPath = 5007
        <Description("Delivery target user")> DeliveryTargetUser = 5008
        <Description("Delivery target password")> DeliveryTargetPassword = 5009
        ''' <summary>
        ''' The source sets repeat the target sets shifted by 8. OrderSourceType 5010 =
        ''' OrderTargetType 5002 + 8, and DeliverySourceType 5014 = DeliveryTargetType 5006 + 8.
        ''' </summary>
        <Description("Order source type")> OrderSourceType = 5010
        <Description("Order source path")> OrderSourcePath = 5011
        <Description("Order source user")> OrderSourceUser = 5012
        <Description("Order source password")> OrderSourcePassword = 5013
        <Description("Delivery source type")> DeliverySourceType = 5014
        <Description("Delivery source path")> DeliverySourcePath = 5015
        <Description("Delivery source user")> DeliverySourceUser = 5016
        ''' <summary>
        ''' DeliverySourcePassword at 5017 is the highest value, so another set of four would start
        ''' at 5018.
        ''' </summary>
        <Description("Delivery source password")> DeliverySourcePassword = 5017

    End Enum
End Namespace
