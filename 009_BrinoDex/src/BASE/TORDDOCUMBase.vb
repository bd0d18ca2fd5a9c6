Imports WellaVan
' Bases that EXT/TORDDOCUM*.vb name and no file holds; no code reads a field of the table, so the
' record has only its Clear, and the collections are plain.
Namespace BASE
    <Serializable()>
    Public Class TORDDOCUMBase
        Inherits GLBTypeBase
        Public Overrides Sub Clear()
        End Sub
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDDOCUMCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDDOCUMExt)
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDDOCUMCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDDOCUMExt)
    End Class
End Namespace
