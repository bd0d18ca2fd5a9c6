Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Plain list of TINVINVDT2Ext items, raising no change notices.
''' </summary>
<Serializable()> _
Public Class TINVINVDT2CollBase
    Inherits Collection(Of NorriNix.EXT.TINVINVDT2Ext)
End Class

''' <summary>
''' Observable twin of that list, which notifies bound views.
''' </summary>
<Serializable()> _
Public Class TINVINVDT2CollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVINVDT2Ext)
End Class
End Namespace
