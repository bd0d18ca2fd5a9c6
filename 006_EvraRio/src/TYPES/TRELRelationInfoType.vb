' Represents a relation with its address, a free-form VAT code, two optional extra values, three
' Pointer properties, a status and an arbitrary attached RelationObject. Stored properties follow
' the base-class pattern of assigning the field and then notifying. Several read-only properties
' are computed on demand from stored ones, and they stay current for listeners because the source
' setter also announces their names. CountryName falls back to a RegionInfo lookup of CountryIsoCd
' when no name was stored, and the three VAT properties slice and filter VatCode with a regular
' expression. Clear resets every stored property through its setter.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports EvdeTec.ENUMS
Imports WellaVan

Namespace TYPES
    Public Class TRELRelationInfoType
        Inherits GLBTypeBase

        Private pvAddressLine1 As String
        Private pvAddressLine2 As String
        Private pvAddressLine3 As String
        Private pvCityName As String
        Private pvComment As String
        Private pvCountryIsoCd As String
        Private pvCountryName As String
        Private pvDescription As String
        Private pvExtraProperty1 As String
        Private pvExtraProperty2 As String
        Private pvId As Long
        Private pvName As String
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvPointerTableCd As String
        Private pvPostalCode As String
        Private pvPostBox As String
        ''' <summary>
        ''' Typed as Object, so any record can be attached. Nothing in this class inspects or
        ''' converts it.
        ''' </summary>
        Private pvRelationObject As Object
        Private pvShipmentRegion As String
        Private pvState As String
        Private pvStatus As TBASSeachStatusEnum
        Private pvVatCode As String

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

        Public Property CityName As String
            Get
                Return pvCityName
            End Get
            Set(value As String)
                pvCityName = value
                NotifyPropertyChanged(NameOf(CityName))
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

        Public Property CountryName As String
            Get
                ' Returns the stored name when it has visible text; otherwise it derives the
                ' English name from CountryIsoCd. For example, code "BE" with no stored name
                ' yields "Belgium", and a blank code yields an empty string.
                Dim lvCoutnryName As String = String.Empty
                If String.IsNullOrWhiteSpace(pvCountryName) Then
                    If String.IsNullOrWhiteSpace(CountryIsoCd) Then
                        lvCoutnryName = String.Empty
                    Else
                        ' RegionInfo accepts two-letter ISO region codes or specific culture
                        ' names. A value it does not recognise throws ArgumentException out of
                        ' this getter, so CountryIsoCd must hold a valid code or be blank before
                        ' CountryName is read.
                        Dim lvRegio As New RegionInfo(CountryIsoCd)
                        lvCoutnryName = lvRegio.EnglishName
                    End If
                Else
                    lvCoutnryName = pvCountryName
                End If
                Return lvCoutnryName
            End Get
            Set(value As String)
                ' Storing blank or whitespace text does not hide the country, because the getter
                ' then falls back to the ISO-code lookup.
                pvCountryName = value
                NotifyPropertyChanged(NameOf(CountryName))
            End Set
        End Property

        ''' <summary>
        ''' Overrides the base Description so that it is backed by a field of this class and raises
        ''' its own notification.
        ''' </summary>
        Public Overrides Property Description As String
            Get
                Return pvDescription
            End Get
            Set(value As String)
                pvDescription = value
                NotifyPropertyChanged(NameOf(Description))
            End Set
        End Property

        Public Property Id As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                NotifyPropertyChanged(NameOf(Id))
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

        Public Property PostalCode As String
            Get
                Return pvPostalCode
            End Get
            Set(value As String)
                pvPostalCode = value
                NotifyPropertyChanged(NameOf(PostalCode))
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

        Public Property RelationObject As Object
            Get
                Return pvRelationObject
            End Get
            Set(value As Object)
                pvRelationObject = value
                NotifyPropertyChanged(NameOf(RelationObject))
            End Set
        End Property

        Public Property ShipmentRegion As String
            Get
                Return pvShipmentRegion
            End Get
            Set(value As String)
                pvShipmentRegion = value
                NotifyPropertyChanged(NameOf(ShipmentRegion))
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

        Public Property Status As TBASSeachStatusEnum
            Get
                Return pvStatus
            End Get
            Set(value As TBASSeachStatusEnum)
                pvStatus = value
                NotifyPropertyChanged(NameOf(Status))
            End Set
        End Property

        Public Property VatCode As String
            Get
                Return pvVatCode
            End Get
            Set(value As String)
                pvVatCode = value
                NotifyPropertyChanged(NameOf(VatCode))
                ' The three Sanitized properties are computed from VatCode and have no setters of
                ' their own. They are announced here, or a bound view would keep showing the old
                ' split values.
                NotifyPropertyChanged(NameOf(VatCodeSanitized))
                NotifyPropertyChanged(NameOf(VatContryCodeSanitized))
                NotifyPropertyChanged(NameOf(VatValueSanitized))
            End Set
        End Property

        Public ReadOnly Property VatCodeSanitized As String
            Get
                ' Removes every character that is not an ASCII letter or digit; for example, "BE
                ' 0123.456.789" becomes "BE0123456789". Regex.Replace throws ArgumentNullException
                ' when VatCode is Nothing, so VatCode needs at least String.Empty, as Clear sets,
                ' before this is read.
                Return Regex.Replace(VatCode, "[^a-zA-Z0-9]", String.Empty)
            End Get
        End Property

        Public ReadOnly Property VatContryCodeSanitized As String
            Get
                Dim lvResult As String = String.Empty
                ' Len treats Nothing as length 0, so an unset VatCode returns an empty string here
                ' instead of throwing. The test requires more than two characters, so a bare
                ' two-letter code such as "BE" also yields an empty result.
                If Len(VatCode) > 2 Then
                    ' Takes the first two raw characters and filters only afterwards, so
                    ' separators are not skipped: "B-E123" gives "B", not "BE".
                    lvResult = Regex.Replace(VatCode.Substring(0, 2), "[^a-zA-Z0-9]", String.Empty)
                End If

                Return lvResult
            End Get
        End Property

        Public ReadOnly Property VatValueSanitized As String
            Get
                Dim lvResult As String = String.Empty
                If Len(VatCode) > 2 Then
                    ' Takes everything after the first two raw characters and filters it: "BE
                    ' 0123.456.789" gives " 0123.456.789", then "0123456789".
                    lvResult = Regex.Replace(VatCode.Substring(2), "[^a-zA-Z0-9]", String.Empty)
                End If

                Return lvResult
            End Get
        End Property

        '-- Vertical Properties --
        Public ReadOnly Property HasExtraProperty1 As Boolean
            Get
                Dim lvResult As Boolean = False
                ' In VB, <> on strings treats Nothing as equal to String.Empty, so an unset
                ' ExtraProperty1 counts as absent. Whitespace-only text counts as present.
                If ExtraProperty1 <> String.Empty Then lvResult = True
                Return lvResult
            End Get
        End Property
        Public ReadOnly Property HasNotExtraProperty1 As Boolean
            Get
                Return Not HasExtraProperty1
            End Get
        End Property

        Public Property ExtraProperty1 As String
            Get
                Return pvExtraProperty1
            End Get
            Set(value As String)
                pvExtraProperty1 = value
                NotifyPropertyChanged(NameOf(ExtraProperty1))

                ' HasExtraProperty1 and HasNotExtraProperty1 derive from this value, so their
                ' notifications are raised right after the value's own notification.
                NotifyPropertyChanged(NameOf(HasExtraProperty1))
                NotifyPropertyChanged(NameOf(HasNotExtraProperty1))
            End Set
        End Property

        '-- Vertical Properties --
        Public ReadOnly Property HasExtraProperty2 As Boolean
            Get
                Dim lvResult As Boolean = False
                ' Follows the same rule as HasExtraProperty1: Nothing and String.Empty both count
                ' as absent.
                If ExtraProperty2 <> String.Empty Then lvResult = True
                Return lvResult
            End Get
        End Property
        Public ReadOnly Property HasNotExtraProperty2 As Boolean
            Get
                Return Not HasExtraProperty2
            End Get
        End Property

        Public Property ExtraProperty2 As String
            Get
                Return pvExtraProperty2
            End Get
            Set(value As String)
                pvExtraProperty2 = value
                NotifyPropertyChanged(NameOf(ExtraProperty2))

                ' Announces the two derived flags, since they have no setters that could notify
                ' for themselves.
                NotifyPropertyChanged(NameOf(HasExtraProperty2))
                NotifyPropertyChanged(NameOf(HasNotExtraProperty2))
            End Set
        End Property

        Public Property PointerTableCd As String
            Get
                Return pvPointerTableCd
            End Get
            Set(value As String)
                pvPointerTableCd = value
                NotifyPropertyChanged(NameOf(PointerTableCd))
            End Set
        End Property

        Public Property PointerCd As String
            Get
                Return pvPointerCd
            End Get
            Set(value As String)
                pvPointerCd = value
                NotifyPropertyChanged(NameOf(PointerCd))
            End Set
        End Property

        Public Property PointerId As Long
            Get
                Return pvPointerId
            End Get
            Set(value As Long)
                pvPointerId = value
                NotifyPropertyChanged(NameOf(PointerId))
            End Set
        End Property

        ''' <summary>
        ''' Resets each stored property through its setter, so the derived VAT and HasExtraProperty
        ''' notifications fire as well. CountryIsoCd is cleared before CountryName, so a listener
        ''' that reacts to the CountryName notification finds both blank and reads an empty string
        ''' without any RegionInfo lookup.
        ''' </summary>
        Public Overrides Sub Clear()
            AddressLine1 = String.Empty
            AddressLine2 = String.Empty
            AddressLine3 = String.Empty
            CityName = String.Empty
            Comment = String.Empty
            CountryIsoCd = String.Empty
            CountryName = String.Empty
            Description = String.Empty
            ExtraProperty1 = String.Empty
            ExtraProperty2 = String.Empty
            Id = 0
            Name = String.Empty
            PointerCd = String.Empty
            PointerId = 0
            PointerTableCd = String.Empty
            PostalCode = String.Empty
            PostBox = String.Empty
            RelationObject = Nothing
            ShipmentRegion = String.Empty
            State = String.Empty
            ' Nothing assigned to an enum gives its zero value.
            Status = Nothing
            ' Using String.Empty rather than Nothing keeps VatCodeSanitized readable after Clear,
            ' and it leaves all three VAT parts empty.
            VatCode = String.Empty
        End Sub

    End Class
End Namespace
