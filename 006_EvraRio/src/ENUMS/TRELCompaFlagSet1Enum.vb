' Flag set combined bitwise; None means no bits set, and WebsiteCreationMode is bit value 1.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  <System.Flags()>
  Public Enum TRELCompaFlagSet1Enum As Short
    None = 0
    WebsiteCreationMode = 1
  End Enum
End Namespace
#End If
