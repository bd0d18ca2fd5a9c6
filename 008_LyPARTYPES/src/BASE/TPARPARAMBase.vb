Imports System.Collections.ObjectModel
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParam Base Type"

''' <summary>
''' Plain name/value parameter record: the fields of PARParam.
''' </summary>
<Serializable()> _
Public Class TPARPARAMBase
    Inherits PARParam

End Class

<Serializable()> _
Public Class TPARPARAMCollBase
    Inherits Collection(Of TPARPARAMExt)

End Class

<Serializable()> _
Public Class TPARPARAMCollObsBase
    Inherits ObservableCollection(Of TPARPARAMExt)

End Class

#End Region

End Namespace
