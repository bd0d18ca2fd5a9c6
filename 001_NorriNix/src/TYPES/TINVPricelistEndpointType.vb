' Describes one pricelist endpoint: its id, its endpoint text and an observable list of brand
' names. Each setter raises NotifyPropertyChanged with the property's name.
Namespace TYPES
    Public Class TINVPricelistEndpointType
        Inherits WellaVan.GLBTypeBase

        Private pvflxBrandCollObs As Collections.ObjectModel.ObservableCollection(Of String)
        Public Property flxBrandCollObs() As Collections.ObjectModel.ObservableCollection(Of String)
            Get
                Return pvflxBrandCollObs
            End Get
            Set(value As Collections.ObjectModel.ObservableCollection(Of String))
                pvflxBrandCollObs = value
                NotifyPropertyChanged("flxBrandCollObs")
            End Set
        End Property

        Private pvflxEndpointId As Long
        Public Property flxEndpointId() As Long
            Get
                Return pvflxEndpointId
            End Get
            Set(value As Long)
                pvflxEndpointId = value
                NotifyPropertyChanged("flxEndpointId")
            End Set
        End Property

        Private pvflxEndpoint As String
        Public Property flxEndpoint() As String
            Get
                Return pvflxEndpoint
            End Get
            Set(value As String)
                pvflxEndpoint = value
                NotifyPropertyChanged("flxEndpoint")
            End Set
        End Property

        Public Overrides Sub Clear()

            ' Swaps in a new empty collection instead of emptying the old one. Code still holding
            ' the previous list keeps its items and sees no CollectionChanged. The PropertyChanged
            ' raised here is what signals the replacement.
            flxBrandCollObs = New ObjectModel.ObservableCollection(Of String)
            flxEndpoint = String.Empty
            flxEndpointId = 0

        End Sub

    End Class
End Namespace
