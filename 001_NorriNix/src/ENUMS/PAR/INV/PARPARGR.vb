' Parameter group keys, each equal to the first member of its group enum in ENUMS.PAR.INV.PARPA;
' for example, Report 3000 matches REPORT.Path 3000.
Namespace ENUMS.PAR.INV
  Public Enum PARPARGR As Long
    <ma_Description("General")> General = 1000
    <ma_Description("Invoicing")> Invoicing = 2000
    <ma_Description("Report")> Report = 3000
    <ma_Description("Price_lists")> PriceLists = 4000
    <ma_Description("UBL")> UBL = 5000
  End Enum
End Namespace
