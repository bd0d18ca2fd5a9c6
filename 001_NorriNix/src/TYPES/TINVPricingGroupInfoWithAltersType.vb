' Groups a main pricing info entry with its article name and an observable list of alternative
' pricing entries. Each setter raises NotifyPropertyChanged with its own name. Clear puts fresh
' objects into both object-valued properties.
Namespace TYPES
    Public Class TINVPricingGroupInfoWithAltersType
        Inherits WellaVan.GLBTypeBase

        Private pvflxArticleName As String
        Public Property flxArticleName() As String
            Get
                Return pvflxArticleName
            End Get
            Set(value As String)
                pvflxArticleName = value
                NotifyPropertyChanged("flxArticleName")
            End Set
        End Property

        Private pvflxTINVPricingGroupInfo As TINVPricingGroupInfoType
        Public Property flxTINVPricingGroupInfo() As TINVPricingGroupInfoType
            Get
                Return pvflxTINVPricingGroupInfo
            End Get
            Set(value As TINVPricingGroupInfoType)
                pvflxTINVPricingGroupInfo = value
                NotifyPropertyChanged("flxTINVPricingGroupInfo")
            End Set
        End Property

        ''' <summary>
        ''' Replacing the whole collection raises PropertyChanged here. Adding or removing
        ''' alternatives instead raises CollectionChanged on the collection itself.
        ''' </summary>
        Private pvflxTINVPricingGroupInfoCollObsAlternatives As TINVPricingGroupInfoCollObsType
        Public Property flxTINVPricingGroupInfoCollObsAlternatives() As TINVPricingGroupInfoCollObsType
            Get
                Return pvflxTINVPricingGroupInfoCollObsAlternatives
            End Get
            Set(value As TINVPricingGroupInfoCollObsType)
                pvflxTINVPricingGroupInfoCollObsAlternatives = value
                NotifyPropertyChanged("flxTINVPricingGroupInfoCollObsAlternatives")
            End Set
        End Property

        Public Overrides Sub Clear()

            flxArticleName = String.Empty
            ' New instances instead of Nothing let callers read these properties, or add
            ' alternatives, straight after Clear without a null check.
            flxTINVPricingGroupInfo = New TINVPricingGroupInfoType
            flxTINVPricingGroupInfoCollObsAlternatives = New TINVPricingGroupInfoCollObsType

        End Sub

    End Class
End Namespace
