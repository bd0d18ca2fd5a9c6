Namespace EXT
''' <summary>
''' The MES Layer Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPLNExt
  Inherits BASE.TPRPPRPLNBase

End Class
End Namespace
