Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpgrCollExt
  Inherits BASE.TPRPPRPGRCollBase

End Class
End Namespace
