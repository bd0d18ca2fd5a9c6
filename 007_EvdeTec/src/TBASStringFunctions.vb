''' <summary>
''' Module-level helpers; callers name them as EvdeTec.X.
''' </summary>
Public Module TBASStringFunctions

    Public Function CheckIfStringIsNullEmptyOrWhiteSpace(pString As String) As Boolean
        Return String.IsNullOrWhiteSpace(pString)
    End Function

End Module
