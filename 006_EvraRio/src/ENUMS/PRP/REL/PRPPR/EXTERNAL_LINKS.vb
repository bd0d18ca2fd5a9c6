#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Keys run consecutively from 10300, so EclicMasterVatId is 10305.
  ''' </summary>
  <ma_Description("External_link_information")>
  Public Enum EXTERNAL_LINKS As Long
    <ma_Description("External_Id")> ExternalId = 10300
    <ma_Description("Eclic_Id")> EclicId
    <ma_Description("Mundo_Id")> MundoId
    <ma_Description("Sales_ledger_company_code")> SalesLedgerCompanyCode
    <ma_Description("Company_group_code")> CompanyGroupCode
    ''' <summary>
    ''' This member uses ComponentModel.Description, where its siblings use ma_Description. Its
    ''' number still comes from position, so an insertion above it moves it.
    ''' </summary>
    <ComponentModel.Description("Eclic Master VAT ID")> EclicMasterVatId
  End Enum
End Namespace
#End If
