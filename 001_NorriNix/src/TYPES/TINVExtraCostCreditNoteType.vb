' Describes one extra-cost line for a credit note: an article description and name, an amount and
' a comment. Each setter stores the value and then calls the base's NotifyPropertyChanged with the
' property's own name, so bound views refresh field by field.
Namespace TYPES
    Public Class TINVExtraCostCreditNoteType
        Inherits WellaVan.GLBTypeBase

        Private pvflxArticleDescription As String
        Public Property flxArticleDescription() As String
            Get
                Return pvflxArticleDescription
            End Get
            Set(value As String)
                pvflxArticleDescription = value
                NotifyPropertyChanged("flxArticleDescription")
            End Set
        End Property

        Private pvflxArtName As String
        Public Property flxArtName() As String
            Get
                Return pvflxArtName
            End Get
            Set(value As String)
                pvflxArtName = value
                NotifyPropertyChanged("flxArtName")
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps the amount exact in base ten. For example, 0.1 plus 0.2 gives exactly 0.3.
        ''' </summary>
        Private pvflxExtraCost As Decimal
        Public Property flxExtraCost() As Decimal
            Get
                Return pvflxExtraCost
            End Get
            Set(value As Decimal)
                pvflxExtraCost = value
                NotifyPropertyChanged("flxExtraCost")
            End Set
        End Property

        Private pvflxComment As String
        Public Property flxComment() As String
            Get
                Return pvflxComment
            End Get
            Set(value As String)
                pvflxComment = value
                NotifyPropertyChanged("flxComment")
            End Set
        End Property

        ''' <summary>
        ''' Resets through the setters rather than the fields, so each of the four properties raises
        ''' its own notification. Strings become empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()

            flxArticleDescription = String.Empty
            flxArtName = String.Empty
            flxExtraCost = 0D
            flxComment = String.Empty

        End Sub

    End Class
End Namespace
