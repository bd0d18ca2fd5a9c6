' Category codes written in hex; in decimal they are 32000, 32001, 32028, 200000 and 29999, and
' CATEG has no As clause, so it is Integer-backed.
Imports DrameLia_TYPES.ATT
Namespace ENUMS.CAT.ART
    Public Enum CATEG
        <ma_Description("PTL_Modules")>
        CAT_ART02_PTLMODUES = &H7D00
        <ma_Description("PTL_Scannner")>
        CAT_ART02_PTLSCANNER = &H7D01
        <ma_Description("Packaging")>
        CAT_ART02_PACKAGING = &H7D1C
        <ma_Description("Articles")>
        CAT_ART02_ARTICLES = &H30D40
        <ma_Description("Administrative_tasks")>
        CAT_ART_TCL00_INVOICEADMINISTRATIVETASKS = &H753F
    End Enum
End Namespace
