Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPVOCollExt
  Inherits BASE.TPRPPRPVOCollBase

End Class
End Namespace
