Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Raises collection-change notices whenever TINVGrpprExt items are added or removed.
''' </summary>
<Serializable()> _
Public Class TINVGrpprCollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVGrpprExt)
End Class
End Namespace
