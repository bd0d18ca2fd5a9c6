' Carries invoicing setup values: a currency, a collection flag, an expiry date, per-colli and
' per-order flags, and a VAT code with its percentage. Each setter stores its value and raises
' NotifyPropertyChanged with its property name. Clear resets all seven properties through those
' setters, so every reset is announced.
Namespace TYPES
    Public Class TINVInvoicingSetupInformation
        Inherits WellaVan.GLBTypeBase

        Private pvCurrency As String
        Public Property Currency() As String
            Get
                Return pvCurrency
            End Get
            Set(value As String)
                pvCurrency = value
                NotifyPropertyChanged("Currency")
            End Set
        End Property

        ''' <summary>
        ''' The flag is kept in a Decimal field. Setting True stores -1 through Visual Basic's
        ''' Boolean-to-number conversion, and False stores 0. The getter turns the value back with
        ''' Convert.ToBoolean, where any nonzero value gives True.
        ''' </summary>
        Private pvInvoiceCollection As Decimal
        Public Property InvoiceCollection() As Boolean
            Get
                Return Convert.ToBoolean(pvInvoiceCollection)
            End Get
            Set(value As Boolean)
                pvInvoiceCollection = value
                NotifyPropertyChanged("InvoiceCollection")
            End Set
        End Property

        Private pvInvoiceExpireDate As Date
        Public Property InvoiceExpireDate() As Date
            Get
                Return pvInvoiceExpireDate
            End Get
            Set(value As Date)
                pvInvoiceExpireDate = value
                NotifyPropertyChanged("InvoiceExpireDate")
            End Set
        End Property

        Private pvInvoicePerColli As Boolean
        Public Property InvoicePerColli() As Boolean
            Get
                Return pvInvoicePerColli
            End Get
            Set(value As Boolean)
                pvInvoicePerColli = value
                NotifyPropertyChanged("InvoicePerColli")
            End Set
        End Property

        Private pvInvoicePerOrder As Boolean
        Public Property InvoicePerOrder() As Boolean
            Get
                Return pvInvoicePerOrder
            End Get
            Set(value As Boolean)
                pvInvoicePerOrder = value
                NotifyPropertyChanged("InvoicePerOrder")
            End Set
        End Property

        Private pvVATCode As String
        Public Property VATCode() As String
            Get
                Return pvVATCode
            End Get
            Set(value As String)
                pvVATCode = value
                NotifyPropertyChanged("VATCode")
            End Set
        End Property

        ''' <summary>
        ''' Stored as given. Nothing in this class checks its range or ties it to VATCode.
        ''' </summary>
        Private pvVATPercentage As Decimal
        Public Property VATPercentage() As Decimal
            Get
                Return pvVATPercentage
            End Get
            Set(value As Decimal)
                pvVATPercentage = value
                NotifyPropertyChanged("VATPercentage")
            End Set
        End Property

        Public Overrides Sub Clear()

            Me.Currency = String.Empty
            Me.InvoiceCollection = False
            ' Date is a value type, so the cleared state uses Date.MinValue, the same value
            ' Nothing would give.
            Me.InvoiceExpireDate = Date.MinValue
            Me.InvoicePerColli = False
            Me.InvoicePerOrder = False
            Me.VATCode = String.Empty
            Me.VATPercentage = 0

        End Sub

    End Class
End Namespace
