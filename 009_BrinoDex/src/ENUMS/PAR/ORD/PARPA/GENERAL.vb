' Single key 1000, equal to PARPARGR.General, with its display text.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum GENERAL As Long

        <Description("Archive path")> ArchivePath = 1000

    End Enum
End Namespace
