' Plain, non-notifying collection of raster entries with an empty constructor.
Namespace TYPES
Public Class TBASRasterCollType
    Inherits ObjectModel.Collection(Of TBASRasterType)


    Public Sub New()


    End Sub

End Class
End Namespace
