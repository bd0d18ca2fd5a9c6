Namespace EXT
''' <summary>
''' The MES Layer Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpihExt
  Inherits BASE.TPRPPRPIHBase

End Class
End Namespace
