' Gives one fixed GUID string the name PlcCleaningProgramId.
Namespace TYPES.TCDProperty.PL.ART
    Public Class CTW_CLEANING_PROGRAM_INFORMATION
        Public Const PlcCleaningProgramId As String = "{69B78275-AC22-436D-9A08-5EBFF0736AC7}"

    End Class
End Namespace
