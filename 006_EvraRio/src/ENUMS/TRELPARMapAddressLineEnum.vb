#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS
  ''' <summary>
  ''' Values 1 to 3 equal the address line number; there is no 0 member.
  ''' </summary>
  Public Enum TRELPARMapAddressLineEnum As Short
    <ma_Description("Use_address_line_1_for_the_loc")>
    AddressLine1 = 1

    <ma_Description("Use_address_line_2_for_the_loc")>
    AddressLine2 = 2

    <ma_Description("Use_address_line_3_for_the_loc")>
    AddressLine3 = 3
  End Enum
End Namespace
#End If
