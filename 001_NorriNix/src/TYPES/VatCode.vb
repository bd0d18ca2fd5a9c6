' Holds a VAT code and its description. Each setter raises NotifyPropertyChanged with the
' property's name.
Namespace TYPES
    Public Class VatCode
        Inherits WellaVan.GLBTypeBase

#Region "properties"
        Private pvVatCodeCd As String
        Public Property VatCodeCd() As String
            Get
                Return pvVatCodeCd
            End Get
            Set(ByVal value As String)
                pvVatCodeCd = value
                NotifyPropertyChanged("VatCodeCd")
            End Set
        End Property


        Private pvVatCodeDescription As String
        Public Property VatCodeDescription() As String
            Get
                Return pvVatCodeDescription
            End Get
            Set(ByVal value As String)
                pvVatCodeDescription = value
                NotifyPropertyChanged("VatCodeDescription")
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Resets both values through their setters to empty strings rather than Nothing, so each
        ''' raises a notification and string calls on the values don't fail.
        ''' </summary>
        Public Overrides Sub Clear()
            VatCodeCd = String.Empty
            VatCodeDescription = String.Empty
        End Sub

#End Region

    End Class
End Namespace
