Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpgrCollObsExt
  Inherits BASE.TPRPPRPGRCollObsBase

End Class
End Namespace
