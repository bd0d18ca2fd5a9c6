' Booking property codes starting at the BOOKING_INFO group value 10200; BTWCode keeps 10201 while
' marked obsolete.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("Booking_information")>
  Public Enum BOOKINGINFO As Long
    <ma_Description("Booking_customer_id")> BookCustId = 10200
    <ma_Description("VAT_code")> <Obsolete("Not in use anymore")> BTWCode = 10201
  End Enum
End Namespace
#End If
