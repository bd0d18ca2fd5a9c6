' Order input property codes as Short; ArticleDescriptionCode is 17010, ten above group 17000.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("Order_Input_Information")>
  Public Enum ORDERINPUT_INFORMATION As Short
    <ma_Description("Article_Description_Code")> ArticleDescriptionCode = 17010
  End Enum
End Namespace
#End If
