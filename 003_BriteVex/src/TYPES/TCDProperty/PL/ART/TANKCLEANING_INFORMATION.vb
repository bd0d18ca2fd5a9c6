' Gives four fixed GUID strings names for tank cleaning information, from a remark box key to the
' cleaning type. Callers then write each key by name.
Namespace TYPES.TCDProperty.PL.ART
    Public Class TANKCLEANING_INFORMATION
        Public Const CleaningTypeRemarkBox11 As String = "{911E6A61-43E7-455F-B5F7-A704CB2BC514}"
        Public Const ExcludeWhenAlternativeActive As String = "{ED4F4561-1FB7-447C-9BB2-E35FD54E3580}"
        Public Const AmountIncludeInCleaningProgram As String = "{592D2A43-157D-4154-99EE-1B2EA59FE5E8}"
        Public Const EclicCleaningType As String = "{65580D36-93C4-45E3-812A-2E974960B0E6}"
    End Class
End Namespace
