' Price group numbers 9998 and 9999 with BrutoPrice description keys.
Namespace ENUMS

  Public Enum TINVPRGRPEnum As Long
    <ma_Description("BrutoPrice_Group_NL")> BrutoPriceGroupNL = 9998
    <ma_Description("BrutoPrice_Group_BE")> BrutoPriceGroupBE = 9999
  End Enum

End Namespace
