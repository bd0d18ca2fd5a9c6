' Gives one fixed GUID string the name IndicatorText.
Namespace TYPES.TCDProperty.PL.ART
    Public Class PTL_CONFIG_INDICATOR

        Public Const IndicatorText As String = "{DDCEBFFD-2DAC-429B-92D7-E7AA9AB2D6A1}"

    End Class
End Namespace
