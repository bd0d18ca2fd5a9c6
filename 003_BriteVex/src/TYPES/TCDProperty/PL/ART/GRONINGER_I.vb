' Gives one fixed GUID string the name CleaningProgramNr.
Namespace TYPES.TCDProperty.PL.ART
    Public Class GRONINGER_I
        Public Const CleaningProgramNr As String = "{1E51C546-03D9-4C32-B5B5-749A78A650D4}"
    End Class
End Namespace
