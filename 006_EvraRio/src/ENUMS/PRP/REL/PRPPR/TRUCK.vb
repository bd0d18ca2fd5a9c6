Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Truck_information
    ''' </summary>
    <ma_Description("Truck_information")> _
    Public Enum TRUCK As Long

        ''' <summary>
        ''' License_plate
        ''' </summary>
        <ma_Description("License_plate")> _
        LicensePlate = 30016

        ''' <summary>
        ''' CustomId
        ''' </summary>
        <ma_Description("Customer_identification")> _
        CustomId = 30017

    End Enum
End Namespace
