' Wraps one bindable Type string and provides plain and observable named collections of it. The
' observable one raises CollectionChanged on adds and removes. Clear sets Type to String.Empty and
' raises its notification.
Namespace TYPES
    Public Class TORDSUPDNTypeCollType
        Inherits System.Collections.ObjectModel.Collection(Of TORDSUPDNTypeType)
    End Class
    Public Class TORDSUPDNTypeCollObsType
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDSUPDNTypeType)
    End Class
    Public Class TORDSUPDNTypeType
        Inherits WellaVan.GLBTypeBase
        Public Property Type As String
            Get
                Return pvType
            End Get
            Set(value As String)
                pvType = value
                NotifyPropertyChanged("Type")
            End Set
        End Property

        Private pvType As String

        Public Overrides Sub Clear()
            Type = String.Empty
        End Sub
    End Class
End Namespace
