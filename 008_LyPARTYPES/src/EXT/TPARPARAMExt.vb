' Concrete types for the parameter item, its plain collection and its observable collection; they
' add nothing and only forward construction to their bases.
Imports MibeVan.COMMON.GLBConvert
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES.ADMINISTRATION

Namespace EXT
<Serializable> _
Public Class TPARPARAMExt
    Inherits LyPAR_TYPES.BASE.TPARPARAMBase

End Class

<Serializable> _
Public Class TPARPARAMCollExt
    Inherits LyPAR_TYPES.BASE.TPARPARAMCollBase

    Public Sub New()
        MyBase.New()
    End Sub
End Class
<Serializable> _
Public Class TPARPARAMCollObsExt
    Inherits LyPAR_TYPES.BASE.TPARPARAMCollObsBase
    
    Public Sub New()
        MyBase.New()

    End Sub
End Class

End Namespace
