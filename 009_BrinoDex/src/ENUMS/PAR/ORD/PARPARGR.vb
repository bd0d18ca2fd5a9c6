' Numbers thirteen groups from General at 1000 to Invoices at 13000 in steps of 1000. Each PARPA
' enum shown starts its keys at its group's value and stays below the next thousand. Dropping a
' key's last three digits therefore gives its group: QuantityDecimals 3003 maps to OrderLines
' 3000.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD

    Public Enum PARPARGR As Long

        <Description("General")> General = 1000
        <Description("Orders")> Orders = 2000
        <Description("Order lines")> OrderLines = 3000
        <Description("Order handling")> OrderHandling = 4000
        <Description("Inter company")> InterCompany = 5000
        <Description("Email")> Email = 6000
        <Description("Reporting and communication")> ReportingAndCommunication = 7000
        <Description("Documents")> Documents = 8000
        <Description("CMR")> CMR = 9000
        <Description("Keep or cancel")> KeepOrCancel = 10000
        <Description("Thrift")> Thrift = 11000
        <Description("Preliminary announcements")> PreAnnouncements = 12000
        <Description("Invoices")> Invoices = 13000

    End Enum

End Namespace
