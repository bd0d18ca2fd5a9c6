#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Implicit values make SerialNr to Gateway 15001 to 15006, the serial settings 15010 to 15014,
  ''' and the printer name 15020.
  ''' </summary>
  <ma_Description("Devices")>
  Public Enum DEVICES As Long
    ''' <summary>
    ''' The explicit values 15000 to 15004 also occur in MACHINE_INFORMATION, so a bare number does
    ''' not say which of the two enums it belongs to.
    ''' </summary>
    <ma_Description("Part_Number")> PartNumber = 15000
    <ma_Description("Serial_Nr")> SerialNr
    <ma_Description("Communication_Type")> CommunicationType
    <ma_Description("Communication_Protocol")> CommunicationProtocol
    ''' <summary>
    ''' CanOrder (15004) and HidePrices (15005) carry the descriptions MAC_Address and IP_Address,
    ''' so a lookup by description text lands on these members.
    ''' </summary>
    <ma_Description("MAC_Address")> CanOrder
    <ma_Description("IP_Address")> HidePrices
    <ma_Description("Gateway")> Gateway
    <ma_Description("Com_Port")> ComPort = 15010
    <ma_Description("Baud_Rate")> BaudRate
    <ma_Description("Databits")> Databits
    <ma_Description("Parity")> Parity
    <ma_Description("Stop_Bit")> StopBit
    <ma_Description("Windows_Printer_Name")> WindowsPrinterName = 15020

  End Enum
End Namespace
#End If
