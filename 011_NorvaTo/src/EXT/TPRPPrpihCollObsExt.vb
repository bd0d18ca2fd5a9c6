Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpihCollObsExt
  Inherits BASE.TPRPPRPIHCollObsBase

End Class
End Namespace
