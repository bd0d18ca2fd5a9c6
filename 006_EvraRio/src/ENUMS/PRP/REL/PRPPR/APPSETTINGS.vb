' App settings property codes; ConfirmationEmail equals the APP_SETTINGS group value 10400.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("App_settings")>
  Public Enum APPSETTINGS As Long
    <ma_Description("Confirmation_email_adress")> ConfirmationEmail = 10400
  End Enum
End Namespace
#End If
