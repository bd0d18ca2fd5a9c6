#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA
  ''' <summary>
  ''' Connection keys are 3000 to 3003. Batch keys use offset 100, giving 3100 and 3101.
  ''' </summary>
  Public Enum PRINTER As Long
#Region "All"
    ''' <summary>
    ''' Every key is PARPARGR.Printer plus a fixed offset, so changing that base moves all six
    ''' values together while their spacing stays the same. A new key needs an offset not already
    ''' used here.
    ''' </summary>
    <ComponentModel.Description("Mode")>
    Mode = PARPARGR.Printer + 0

    <ComponentModel.Description("Name")>
    Name = PARPARGR.Printer + 1

    <ComponentModel.Description("IP address")>
    IPAddress = PARPARGR.Printer + 2

    <ComponentModel.Description("Port")>
    Port = PARPARGR.Printer + 3

    <ComponentModel.Description("Batch template")>
    BatchTemplate = PARPARGR.Printer + 100

    <ComponentModel.Description("Batch image")>
    BatchImage = PARPARGR.Printer + 101

#End Region

  End Enum
End Namespace
#End If
