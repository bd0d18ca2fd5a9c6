' Parameter group bases spaced 1000 apart; the PARPA enums add small offsets to these, so each
' group's codes stay inside their own thousand.
#If _MYTYPE <> "Empty" Then

Imports System.ComponentModel

Namespace ENUMS.PAR.REL
  Public Enum PARPARGR As Long
    <DescriptionAttribute("General")> General = 1000
    <DescriptionAttribute("Map")> Map = 2000
    <DescriptionAttribute("Printer")> Printer = 3000
    <DescriptionAttribute("Documents")> Documents = 4000
    <DescriptionAttribute("License")> License = 5000
    <DescriptionAttribute("License email")> LicenseEmail = 6000
  End Enum
End Namespace

#End If
