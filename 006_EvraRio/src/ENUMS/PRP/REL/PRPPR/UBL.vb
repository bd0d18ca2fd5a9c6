Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' UBL
    ''' </summary>
    <ma_Description("UBL")>
    Public Enum UBL As Long

        ''' <summary>
        ''' IdentificationSchemeId
        ''' </summary>
        IdentificationSchemeId = 11100

        ''' <summary>
        ''' IdentificationValue
        ''' </summary>
        IdentificationValue = 11101

        ''' <summary>
        ''' EndpointSchemeId
        ''' </summary>
        EndpointSchemeId = 11102

        ''' <summary>
        ''' EndpointValue
        ''' </summary>
        EndpointValue = 11103

    End Enum
End Namespace
