' Wraps one bindable Format string and gives it two named list types. The plain Collection raises
' no events, while the ObservableCollection raises CollectionChanged so bound lists follow adds
' and removes. Clear sets Format to String.Empty and notifies.
Namespace TYPES
    Public Class TORDSUPDNFormatCollType
        Inherits System.Collections.ObjectModel.Collection(Of TORDSUPDNFormatType)
    End Class
    Public Class TORDSUPDNFormatCollObsType
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDSUPDNFormatType)
    End Class
    Public Class TORDSUPDNFormatType
        Inherits WellaVan.GLBTypeBase
        Public Property Format As String
            Get
                Return pvFormat
            End Get
            Set(value As String)
                pvFormat = value
                NotifyPropertyChanged("Format")
            End Set
        End Property

        Private pvFormat As String

        Public Overrides Sub Clear()
            Format = String.Empty
        End Sub
    End Class
End Namespace
