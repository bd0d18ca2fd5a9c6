Namespace EXT
''' <summary>
''' The MES Layer Collection Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPVOCollObsExt
  Inherits BASE.TPRPPRPVOCollObsBase

End Class
End Namespace
