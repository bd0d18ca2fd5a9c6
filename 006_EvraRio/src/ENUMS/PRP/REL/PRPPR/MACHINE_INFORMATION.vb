#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' All keys are explicit, 15000 to 15004.
  ''' </summary>
  <ComponentModel.Description("MACHINE_INFORMATION")>
  Public Enum MACHINE_INFORMATION As Long
    ''' <summary>
    ''' Each value is written out, so moving or inserting lines never renumbers these keys.
    ''' </summary>
    HostName = 15000
    ProcessorType = 15001
    ProcessorSerialNumber = 15002
    RamAmount = 15003
    MacAddress = 15004
  End Enum
End Namespace
#End If
