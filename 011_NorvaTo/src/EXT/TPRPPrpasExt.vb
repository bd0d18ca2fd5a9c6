Namespace EXT
''' <summary>
''' The MES Layer Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpasExt
  Inherits BASE.TPRPPRPASBase

End Class
End Namespace
