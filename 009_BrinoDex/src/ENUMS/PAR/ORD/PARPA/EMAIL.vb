' Keys 6000 and 6001, inside the block that PARPARGR.Email opens.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum EMAIL As Long

        <Description("Subject")> Subject = 6000
        <Description("Body")> Body = 6001


    End Enum
End Namespace
