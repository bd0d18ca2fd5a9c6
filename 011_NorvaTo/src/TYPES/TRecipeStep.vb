' Holds one recipe line, made of an article, a unit and an amount, with change notifications. It
' converts to and from an Article|Unit|Amount text. Deserialize tolerates short input by keeping
' only the article. When anything fails, it blanks all three fields.
Imports WellaVan
Imports CalsaZo
Imports System.Globalization

Namespace TYPES
    <Serializable()>
    Public Class TRecipeStep
        Inherits GLBTypeBase

        Private pvArticle As String
        Private pvUnit As String
        Private pvAmount As Decimal

        Public Property Article As String
            Get
                Return pvArticle
            End Get
            Set(value As String)
                pvArticle = value
                NotifyPropertyChanged("Article")
            End Set
        End Property

        Public Property Unit As String
            Get
                Return pvUnit
            End Get
            Set(value As String)
                pvUnit = value
                NotifyPropertyChanged("Unit")
            End Set
        End Property

        Public Property Amount As Decimal
            Get
                Return pvAmount
            End Get
            Set(value As Decimal)
                pvAmount = value
                NotifyPropertyChanged("Amount")
            End Set
        End Property

        Sub New()
            Clear()
        End Sub

        Public Overrides Sub Clear()
            Article = String.Empty
            Unit = String.Empty
            Amount = 0
        End Sub

        Public Function Serialize() As String
            Dim vlValue As String

            Try
                ' Article and Unit are written unescaped, so they must not contain a pipe or a
                ' semicolon, since those separate fields and steps. The amount uses the invariant
                ' culture, so 1.5 stays 1.5 on any machine.
                vlValue = String.Format("{0}|{1}|{2}", Article, Unit, Amount.ToString("G", CultureInfo.InvariantCulture))
            Catch ex As Exception
                vlValue = String.Empty
            End Try

            Return vlValue
        End Function

        Public Sub Deserialize(ByVal pValue As String)
            Dim vlTokens() As String

            Try
                vlTokens = pValue.Trim(";").Split("|")

                If vlTokens.Length > 2 Then
                    Article = vlTokens(0)
                    Unit = vlTokens(1)
                    ' Parse throws on bad text, and the catch then also blanks the article and
                    ' unit just set: Flour|kg|abc ends fully cleared.
                    Amount = Decimal.Parse(vlTokens(2), NumberStyles.Float, CultureInfo.InvariantCulture)
                Else
                    ' With fewer than three tokens only the first is kept: Flour|kg gives article
                    ' Flour, an empty unit and amount 0.
                    Article = vlTokens(0)
                    Unit = String.Empty
                    Amount = 0
                End If

            Catch ex As Exception
                Article = String.Empty
                Unit = String.Empty
                Amount = 0
            End Try
        End Sub
    End Class
End Namespace
