' Gives one fixed GUID string the name XmlCleaningStepsDefinitionFile.
Namespace TYPES.TCDProperty.PL.ART
    Public Class DIBO_CLEANING_PROGRAM_INFORMATION
        Public Const XmlCleaningStepsDefinitionFile As String = "{79097F68-D2CA-45B6-BBB4-FD5540CF3A18}"

    End Class
End Namespace
