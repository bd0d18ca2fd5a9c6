' Defines string constants for two id keys and a root name.
Namespace CD
Public Class TCDPointer
  Public Const cPrpgrId As String = "PrpgrId"
  Public Const cPrpprId As String = "PrpprId"
  Public Const cRoot As String = "PRPPrpt_XXX"
End Class
End Namespace
