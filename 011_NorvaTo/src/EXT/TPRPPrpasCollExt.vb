Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpasCollExt
  Inherits BASE.TPRPPRPASCollBase

End Class
End Namespace
