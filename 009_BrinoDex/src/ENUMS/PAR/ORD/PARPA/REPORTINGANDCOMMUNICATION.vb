' Keys 7000 and 7001, both inside the 7000 block of PARPARGR.ReportingAndCommunication.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum REPORTINGANDCOMMUNICATION As Long

        <Description("Export directory")> ExportDirectory = 7000
        <Description("Report path")> ReportPath = 7001

    End Enum
End Namespace
