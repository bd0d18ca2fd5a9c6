' Six keys numbered 3000 through 3005 in the block PARPARGR.OrderLines opens; the enum is As Long,
' so converting a member to Long gives its stored number, for example QuantityDecimals gives 3003.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum ORDERLINES As Long

        <Description("Default currency")> DefaultCurrency = 3000
        <Description("Default description code")> DefaultDescriptionCode = 3001
        <Description("Local global")> LocalGlobal = 3002
        <Description("Quantity decimals")> QuantityDecimals = 3003
        <Description("Select latest replacement")> SelectLatestReplacement = 3004
        <Description("Can select multiple articles")> CanSelectMultipleArticles = 3005

    End Enum
End Namespace
