#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' UserId and DefaultTruck are 10001 and 10002; the scanner block runs 10051 to 10054.
  ''' </summary>
  <ma_Description("Extra_employee_information")>
  Public Enum EMPLOYEE As Long
    ''' <summary>
    ''' Badge anchors the first run. The values 10003 to 10050 stay unused before the scanner block.
    ''' </summary>
    <ma_Description("Employee_badge_number")> Badge = 10000
    <ma_Description("UserId")> UserId
    <ma_Description("DefaultTruck")> DefaultTruck
    <ma_Description("Scanner_Rights_File")> ScannerRightsFile = 10051
    ''' <summary>
    ''' ConnectedScannerId, ConnectedDeviceId and SignatureFullPath get their numbers by position,
    ''' so a new member belongs at the end of the block to keep them unchanged.
    ''' </summary>
    <ma_Description("Connected_Scanner_Id")> ConnectedScannerId
    <ma_Description("Connected_device_Id")> ConnectedDeviceId
    <ma_Description("Signature_full_path")> SignatureFullPath
  End Enum
End Namespace
#End If
