' Flag set stored as Long; cUsedInInvoice occupies bit value 1.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  Public Enum TRELStatsFlagset1Enum As Long
    cUsedInInvoice = 1
  End Enum
End Namespace
#End If
