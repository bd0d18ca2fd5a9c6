' Property group base codes; each PRPPR enum starts its members at or near the matching group
' value, for example SALES begins at 10210 and LOG_INFO at 10220. Descriptions use ma_Description,
' except the last two members, which use ComponentModel.Description. Values are explicit, so their
' order in the source does not matter, but ranges must not overlap.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL
  Public Enum PRPGR As Long

    <ma_Description("Employee_information")> EMPLOYEE = 10000
    <ma_Description("Geographic_information")> GEOGRAPHIC = 10100
    ''' <summary>
    ''' BOOKING_INFO has only ten codes before SALES at 10210, and SALES only ten before LOG_INFO at
    ''' 10220, then PURCHASE at 10230; a group that outgrows its gap would collide with the next
    ''' one.
    ''' </summary>
    <ma_Description("Booking_information")> BOOKING_INFO = 10200
    <ma_Description("Sales_information")> SALES = 10210
    ''' <summary>
    ''' DELIVERY at 10950 is out of declaration order; SALES already uses 10900 to 10902 for
    ''' InternalOrderEmail and the two members after it, so new sales codes must stay below 10950.
    ''' </summary>
    <ma_Description("Delivery_information")> DELIVERY = 10950
    <ma_Description("Log_information")> LOG_INFO = 10220
    <ma_Description("Purchase_information")> PURCHASE = 10230
    <ma_Description("External_links")> EXTERNAL_LINKS = 10300
    <ma_Description("AppSettings")> APP_SETTINGS = 10400
    <ma_Description("Invoicing_information")> INVOICING_INFO = 10500
    <ma_Description("Wiuse")> WIUSE = 10600
    <ma_Description("Intercompany")> INTERCOMPANY = 10650
    <ma_Description("Security_Information")> SECURITY_INFO = 10700
    <ma_Description("Reporting")> REPORTING = 10800
    <ma_Description("Parcel")> PARCEL = 11000
    <ma_Description("Devices")> DEVICES = 15000
    <ma_Description("External_Devices")> EXTERNAL_DEVICES = 16000
    <ma_Description("Order_Input_Information")> ORDERINPUT_INFORMATION = 17000

    <ma_Description("Certificaten")> CERTIFICATEN = 18000

    <ma_Description("Supplier_information")> SUPPLIER = 20010

    <ma_Description("Truck_information")> TRUCK = 30008
    <ma_Description("Trailer_information")> TRAILER = 30009
    <ma_Description("Vehicle_information")> VEHICLE = 30100

    <ma_Description("TankCleaning_invoicing")> TANKCLEANING_INVOICING = 30600

    ''' <summary>
    ''' UBL, EIFSTOCK and RETOUR_INFORMATION are listed after the 30000 codes, but their values fall
    ''' between PARCEL 11000 and DEVICES 15000.
    ''' </summary>
    <ma_Description("UBL_information")> UBL = 11100
    <ma_Description("EIF_stock_information")> EIFSTOCK = 12000
    <ma_Description("Retour_information")> RETOUR_INFORMATION = 13000

    <ComponentModel.Description("Product information")> PRODUCT_INFORMATION = 14000
    <ComponentModel.Description("Machine information")> MACHINE_INFORMATION = 14500

  End Enum
End Namespace
#End If
