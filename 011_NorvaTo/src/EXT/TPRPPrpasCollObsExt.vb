Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpasCollObsExt
  Inherits BASE.TPRPPRPASCollObsBase

End Class
End Namespace
