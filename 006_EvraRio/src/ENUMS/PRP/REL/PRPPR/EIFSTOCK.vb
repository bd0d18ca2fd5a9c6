' Stock property codes from the EIFSTOCK group value 12000; the five extra parameters jump to
' 12010 through 12014, leaving 12006 to 12009 unused.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("EIFSTOCK")>
  Public Enum EIFSTOCK As Long
    DllName = 12000
    UserName = 12001
    PassWord = 12002
    EndpointStock = 12003
    EndpointAuth = 12004
    SupportedBrands = 12005
    ExtraParameter1 = 12010
    ExtraParameter2 = 12011
    ExtraParameter3 = 12012
    ExtraParameter4 = 12013
    ExtraParameter5 = 12014
  End Enum
End Namespace
#End If
