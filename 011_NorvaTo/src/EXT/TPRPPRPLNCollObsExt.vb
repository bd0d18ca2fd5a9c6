Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPLNCollObsExt
  Inherits BASE.TPRPPRPLNCollObsBase

End Class
End Namespace
