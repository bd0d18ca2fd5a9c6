' Return property codes numbered consecutively from group value 13000.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  Public Enum RETOUR_INFORMATION As Long
    ClaimPeriod = 13000
    TransportConditions = 13001
    RetourEmailTo = 13002
  End Enum
End Namespace
#End If
