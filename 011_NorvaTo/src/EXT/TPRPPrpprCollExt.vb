Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpprCollExt
  Inherits BASE.TPRPPRPPRCollBase

End Class
End Namespace
