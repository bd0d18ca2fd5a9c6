#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' All keys are explicit, 14000 to 14003.
  ''' </summary>
  <ComponentModel.Description("PRODUCT_INFORMATION")>
  Public Enum PRODUCT_INFORMATION As Long
    ''' <summary>
    ''' Each value is explicit, so member order has no effect on the numbers, and inserting a line
    ''' renumbers nothing.
    ''' </summary>
    ProductIdentifier = 14000
    ProductName = 14001
    ProductVersion = 14002
    ProductSerialNumber = 14003

  End Enum
End Namespace
#End If
