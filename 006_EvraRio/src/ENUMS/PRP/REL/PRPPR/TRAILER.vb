Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Trailer_information
    ''' </summary>
    <ma_Description("Trailer_information")> _
    Public Enum TRAILER As Long

        ''' <summary>
        ''' License_plate
        ''' </summary>
        <ma_Description("License_plate")> _
        LicensePlate = 30018

        ''' <summary>
        ''' CustomId
        ''' </summary>
        <ma_Description("Customer_identification")> _
        CustomId = 30019

    End Enum
End Namespace
