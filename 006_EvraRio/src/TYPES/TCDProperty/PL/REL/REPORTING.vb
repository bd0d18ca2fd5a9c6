' GUID-formatted string constants: one named Reporting and five numbered report slots, Report_1 to
' Report_5.
Namespace TYPES.TCDProperty.PL.REL
    Public Class REPORTING
        Public Const Reporting As String = "{FA9C7C5E-B33F-4A22-B798-0F99798E8FE1}"
        ''' <summary>
        ''' The numbered slots are separate constants rather than an array, so a sixth slot needs a
        ''' new member.
        ''' </summary>
        Public Const Report_1 As String = "{EB96F8ED-03BB-48C1-BD9F-FFAA99703967}"
        Public Const Report_2 As String = "{339EA101-79C9-4109-8672-BD1C1C4469B2}"
        Public Const Report_3 As String = "{F8723336-C35C-47C9-BE1C-4316904DD48A}"
        Public Const Report_4 As String = "{5EFC42C3-1F1B-419A-8037-D250D82C44C4}"
        Public Const Report_5 As String = "{EB1C1ADA-ED74-47C3-960E-868AE2EA7036}"

    End Class
End Namespace
