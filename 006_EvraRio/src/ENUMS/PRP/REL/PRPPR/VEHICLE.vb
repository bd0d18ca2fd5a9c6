Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Vehicle_information
    ''' </summary>
    <ma_Description("Vehicle_information")> _
    Public Enum VEHICLE As Long

        ''' <summary>
        ''' License_plate
        ''' </summary>
        <ma_Description("License_plate")> _
        LicensePlate = 30100

        ''' <summary>
        ''' VIN
        ''' </summary>
        <ma_Description("VIN_Number")> _
        VIN = 30101

        ''' <summary>
        ''' CO2
        ''' </summary>
        <ma_Description("CO2_Emission")> _
        CO2 = 30102

        ''' <summary>
        ''' Classification
        ''' </summary>
        <ma_Description("Classification")> _
        Classification = 30103

    End Enum
End Namespace
