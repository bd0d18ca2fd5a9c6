' Single key 11000, matching the number of PARPARGR.Thrift, with display text.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum THRIFT As Long

        <Description("Document path")> DocumentPath = 11000

    End Enum
End Namespace
