' Holds one relation's invoicing data (identity codes, postal address, VAT details and bank
' details) as a bindable record derived from GLBTypeBase. Every property is a plain backing field
' whose setter stores the value and then passes the property's own name to the inherited
' NotifyPropertyChanged, so listeners hear about each change one property at a time. Clear is the
' only method. It resets the record through the public setters rather than the fields, so a reset
' produces one notification per property, and it also reaches the inherited Description.
Imports WellaVan

Namespace TYPES
    Public Class RelationInvoiceInfo
        Inherits GLBTypeBase

        ''' <summary>
        ''' Writing one of these fields directly, instead of through its property, skips the change
        ''' notification that the setters raise.
        ''' </summary>
        Private pvId As Long
        Private pvStateCd As String
        Private pvLanguageCd As String
        Private pvOwnInd As String
        Private pvName As String
        Private pvDescription As String
        Private pvComment As String
        Private pvCountryIsoCd As String
        Private pvState As String
        Private pvPostalCode As String
        Private pvCityName As String
        Private pvPostBox As String
        Private pvAddressLine1 As String
        Private pvAddressLine2 As String
        Private pvAddressLine3 As String
        Private pvRELUid As String
        Private pvVatCountryCd As String
        Private pvVatNr As String
        ''' <summary>
        ''' Date is a value type, so this field never holds Nothing; an unset or cleared value reads
        ''' back as Date.MinValue.
        ''' </summary>
        Private pvVatLastValidate As Date
        Private pvLegalForm As String
        Private pvIban As String
        Private pvBicSwift As String
        Private pvDomiciliationNr As String
        Private pvCountryName As String

        ''' <summary>
        ''' Each setter in this class assigns the field before it notifies. A listener that reads
        ''' the property in response to the notification therefore already sees the new value.
        ''' </summary>
        Public Property Id As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                NotifyPropertyChanged(NameOf(Id))
            End Set
        End Property

        Public Property StateCd As String
            Get
                Return pvStateCd
            End Get
            Set(value As String)
                pvStateCd = value
                NotifyPropertyChanged(NameOf(StateCd))
            End Set
        End Property

        Public Property LanguageCd As String
            Get
                Return pvLanguageCd
            End Get
            Set(value As String)
                pvLanguageCd = value
                NotifyPropertyChanged(NameOf(LanguageCd))
            End Set
        End Property

        Public Property OwnInd As String
            Get
                Return pvOwnInd
            End Get
            Set(value As String)
                pvOwnInd = value
                NotifyPropertyChanged(NameOf(OwnInd))
            End Set
        End Property

        Public Property Name As String
            Get
                Return pvName
            End Get
            Set(value As String)
                pvName = value
                NotifyPropertyChanged(NameOf(Name))
            End Set
        End Property

        Public Property Comment As String
            Get
                Return pvComment
            End Get
            Set(value As String)
                pvComment = value
                NotifyPropertyChanged(NameOf(Comment))
            End Set
        End Property

        Public Property CountryIsoCd As String
            Get
                Return pvCountryIsoCd
            End Get
            Set(value As String)
                pvCountryIsoCd = value
                NotifyPropertyChanged(NameOf(CountryIsoCd))
            End Set
        End Property

        Public Property State As String
            Get
                Return pvState
            End Get
            Set(value As String)
                pvState = value
                NotifyPropertyChanged(NameOf(State))
            End Set
        End Property

        Public Property PostalCode As String
            Get
                Return pvPostalCode
            End Get
            Set(value As String)
                pvPostalCode = value
                NotifyPropertyChanged(NameOf(PostalCode))
            End Set
        End Property

        Public Property CityName As String
            Get
                Return pvCityName
            End Get
            Set(value As String)
                pvCityName = value
                NotifyPropertyChanged(NameOf(CityName))
            End Set
        End Property

        Public Property PostBox As String
            Get
                Return pvPostBox
            End Get
            Set(value As String)
                pvPostBox = value
                NotifyPropertyChanged(NameOf(PostBox))
            End Set
        End Property

        Public Property AddressLine1 As String
            Get
                Return pvAddressLine1
            End Get
            Set(value As String)
                pvAddressLine1 = value
                NotifyPropertyChanged(NameOf(AddressLine1))
            End Set
        End Property

        Public Property AddressLine2 As String
            Get
                Return pvAddressLine2
            End Get
            Set(value As String)
                pvAddressLine2 = value
                NotifyPropertyChanged(NameOf(AddressLine2))
            End Set
        End Property

        Public Property AddressLine3 As String
            Get
                Return pvAddressLine3
            End Get
            Set(value As String)
                pvAddressLine3 = value
                NotifyPropertyChanged(NameOf(AddressLine3))
            End Set
        End Property

        Public Property RELUid As String
            Get
                Return pvRELUid
            End Get
            Set(value As String)
                pvRELUid = value
                NotifyPropertyChanged(NameOf(RELUid))
            End Set
        End Property

        Public Property VatCountryCd As String
            Get
                Return pvVatCountryCd
            End Get
            Set(value As String)
                pvVatCountryCd = value
                NotifyPropertyChanged(NameOf(VatCountryCd))
            End Set
        End Property

        Public Property VatNr As String
            Get
                Return pvVatNr
            End Get
            Set(value As String)
                pvVatNr = value
                NotifyPropertyChanged(NameOf(VatNr))
            End Set
        End Property

        ''' <summary>
        ''' Assigning Nothing here stores Date.MinValue rather than a null, and that is the value
        ''' Clear leaves behind.
        ''' </summary>
        Public Property VatLastValidate As Date
            Get
                Return pvVatLastValidate
            End Get
            Set(value As Date)
                pvVatLastValidate = value
                NotifyPropertyChanged(NameOf(VatLastValidate))
            End Set
        End Property

        Public Property LegalForm As String
            Get
                Return pvLegalForm
            End Get
            Set(value As String)
                pvLegalForm = value
                NotifyPropertyChanged(NameOf(LegalForm))
            End Set
        End Property

        Public Property Iban As String
            Get
                Return pvIban
            End Get
            Set(value As String)
                pvIban = value
                NotifyPropertyChanged(NameOf(Iban))
            End Set
        End Property

        Public Property BicSwift As String
            Get
                Return pvBicSwift
            End Get
            Set(value As String)
                pvBicSwift = value
                NotifyPropertyChanged(NameOf(BicSwift))
            End Set
        End Property

        Public Property DomiciliationNr As String
            Get
                Return pvDomiciliationNr
            End Get
            Set(value As String)
                pvDomiciliationNr = value
                NotifyPropertyChanged(NameOf(DomiciliationNr))
            End Set
        End Property

        Public Property CountryName As String
            Get
                Return pvCountryName
            End Get
            Set(value As String)
                pvCountryName = value
                NotifyPropertyChanged(NameOf(CountryName))
            End Set
        End Property

        ''' <summary>
        ''' Resets the record to its empty state: 0 for Id, String.Empty for every text property and
        ''' Date.MinValue for VatLastValidate. Each assignment goes through a setter, so calling
        ''' Clear on a bound record raises one notification for each property declared here, in the
        ''' order listed.
        ''' </summary>
        Public Overrides Sub Clear()
            Id = 0
            StateCd = String.Empty
            LanguageCd = String.Empty
            OwnInd = String.Empty
            Name = String.Empty
            ' Description is not declared in this class, so this assignment resolves to the
            ' property inherited from GLBTypeBase.
            Description = String.Empty
            Comment = String.Empty
            CountryIsoCd = String.Empty
            State = String.Empty
            PostalCode = String.Empty
            CityName = String.Empty
            PostBox = String.Empty
            AddressLine1 = String.Empty
            AddressLine2 = String.Empty
            AddressLine3 = String.Empty
            RELUid = String.Empty
            VatCountryCd = String.Empty
            VatNr = String.Empty
            ' Nothing converts to the default Date value, Date.MinValue, because a Date cannot be
            ' null.
            VatLastValidate = Nothing
            LegalForm = String.Empty
            Iban = String.Empty
            BicSwift = String.Empty
            DomiciliationNr = String.Empty
            CountryName = String.Empty
        End Sub
    End Class
End Namespace
