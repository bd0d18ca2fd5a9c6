' Keys 12000 and 12001, within the block PARPARGR.PreAnnouncements opens.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum PREANNOUNCEMENTS As Long

        <Description("Period")> Period = 12000
        <Description("Path")> Path = 12001

    End Enum
End Namespace
