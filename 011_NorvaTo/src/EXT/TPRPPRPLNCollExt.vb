Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPLNCollExt
  Inherits BASE.TPRPPRPLNCollBase

End Class
End Namespace
