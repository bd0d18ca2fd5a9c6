' External devices property codes; TargetThriftEndpoint is 16010, ten above the group value 16000.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("External_Devices")>
  Public Enum ExternalDevices As Long
    <ma_Description("Target_Thrift_Endpoint")> TargetThriftEndpoint = 16010
  End Enum
End Namespace
#End If
