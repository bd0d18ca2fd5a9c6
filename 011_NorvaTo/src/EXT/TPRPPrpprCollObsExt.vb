Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpprCollObsExt
  Inherits BASE.TPRPPRPPRCollObsBase

End Class
End Namespace
