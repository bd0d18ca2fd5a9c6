' Named GUID string constants for rental order start, end and container number properties.
Namespace TYPES.TCDProperty.PL.ORD
    Public Class RENTWMSORDER

        Public Const StartDT = "{8FA9857D-A60C-4241-842A-B4D941F02415}"
        Public Const EndDT = "{2A2F3314-11CF-429A-857E-9B937B73959E}"
        Public Const ContainerNumber = "{72A2BB26-7735-4CA1-B9C1-AB09DB40DC94}"

    End Class

End Namespace
