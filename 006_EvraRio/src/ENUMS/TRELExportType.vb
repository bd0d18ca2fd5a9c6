' Export type codes as Short: Klanten 1 and Leveranciers 2.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  Public Enum TRELExportType As Short
    Klanten = 1
    Leveranciers = 2
  End Enum
End Namespace
#End If
