' A plain, non-observable list of article price info items. Its AlternativesRequestUid setter,
' unlike the observable version's, raises no change notification.
Namespace TYPES
    <Serializable>
    Public Class TINVArticlePriceInfoCollType
        Inherits ObjectModel.Collection(Of TINVArticlePriceInfoType)

#Region "Properties"

        Private pvAlternativesRequestUid As String
        Public Property AlternativesRequestUid() As String
            Get
                Return pvAlternativesRequestUid
            End Get
            Set(value As String)
                pvAlternativesRequestUid = value
            End Set
        End Property

#End Region

    End Class
End Namespace
