' Gives two GUID strings names. This XmlCleaningStepsDefinitionFile holds a different value from
' the same-named constant in DIBO_CLEANING_PROGRAM_INFORMATION.
Namespace TYPES.TCDProperty.PL.ART
    Public Class EFTCO_INFO
        Public Const EftcoCodeCleaningProgram As String = "{0AAC5A94-B4E6-44E0-BE88-A9FFC0EA6823}"
        Public Const XmlCleaningStepsDefinitionFile As String = "{3CD341C8-8AC5-4E1F-9432-EB753F558127}"
    End Class
End Namespace
