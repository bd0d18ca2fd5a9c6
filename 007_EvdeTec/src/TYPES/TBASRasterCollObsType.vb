' Observable collection of raster entries, adding no members of its own.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TBASRasterCollObsType
    Inherits ObservableCollection(Of TBASRasterType)

End Class
End Namespace
