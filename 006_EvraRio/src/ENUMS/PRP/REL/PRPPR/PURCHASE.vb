#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Keys run consecutively from 10230, so IdentificationUID is 10243. The next group,
  ''' EXTERNAL_LINKS, begins at 10300.
  ''' </summary>
  <ma_Description("Purchase_information")>
  Public Enum PURCHASE As Long
    ''' <summary>
    ''' Only CreditLimit is fixed. PurchaseCommunicationType is 10233, ExportFormat 10238 and
    ''' FTPPath 10240, all by position.
    ''' </summary>
    <ma_Description("Credit_limit")> CreditLimit = 10230
    <ma_Description("PaymentCondition")> PaymentCondition
    <ma_Description("Valuta")> Valuta
    ''' <summary>
    ''' The description text, PurchaseOrdertype, differs from the member name. DELIVERY's member of
    ''' the same name is 10961, so only the enum type tells the two keys apart.
    ''' </summary>
    <ma_Description("PurchaseOrdertype")> PurchaseCommunicationType
    <ma_Description("PurchOrderEmailFrom")> PurchOrderEmailFrom
    <ma_Description("PurchOrderEmailTo")> PurchOrderEmailTo
    <ma_Description("PurchOrderEmailcc")> PurchOrderEmailcc
    <ma_Description("PurchOrderEmailbcc")> PurchOrderEmailbcc
    <ma_Description("ExportFormat")> ExportFormat
    <ma_Description("IncludePrices")> IncludePrices
    <ma_Description("FTP_Path")> FTPPath
    <ma_Description("FTP_User")> FTPUser
    <ma_Description("FTP_Password")> FTPPassword
    ''' <summary>
    ''' IdentificationUID is the last member, so appending after it keeps every earlier key
    ''' unchanged.
    ''' </summary>
    <ma_Description("Identification_UID")> IdentificationUID

  End Enum
End Namespace
#End If
