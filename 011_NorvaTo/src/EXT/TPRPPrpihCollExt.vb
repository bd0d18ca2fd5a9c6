Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpihCollExt
  Inherits BASE.TPRPPRPIHCollBase

End Class
End Namespace
