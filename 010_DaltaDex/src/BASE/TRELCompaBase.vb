' Holds a record of 24 fields (identifiers, name, postal address, VAT and bank details) and moves
' it between three shapes: this bindable object, a pipe-delimited string, and a TRELCOMPAStruct.
' Every property setter stores into its private field and then calls the inherited
' NotifyPropertyChanged. Clear, DeepClone, Deserialize and the Fill methods all assign through
' those setters, so each load or copy raises one notification per field. Serialize and Deserialize
' match only by position, so both must list the fields in the same order. The struct methods turn
' the Date into an OLE Automation double and back, whereas Serialize writes it as text.
Option Compare Text
Imports DaltaDex.EXT
Imports DaltaDex.BASE
Imports LyScdN_PELRILIO
Imports System.ComponentModel 'Interface INotifyPropertyChanged
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace BASE
Partial Public Class TRELCompaBase
    Inherits TBaseType

    ''' <summary>
    ''' Backing fields for the fld properties below. Writing one directly skips
    ''' NotifyPropertyChanged, so bound listeners would not refresh. Clear, Deserialize and the Fill
    ''' methods therefore write through the properties instead.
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
    ''' Date is a value type, so an unset value here is Date.MinValue rather than Nothing.
    ''' </summary>
    Private pvVatLastValidate As Date
    Private pvLegalForm As String
    Private pvIban As String
    Private pvBicSwift As String
    Private pvDomiciliationNr As String
    Private pvDummy200 As String

    ''' <summary>
    ''' Every setter in this class has this shape: store first, then raise the change under the
    ''' property's own name. There is no equality check, so assigning an unchanged value still
    ''' raises the event. The name string must match the property name exactly, or listeners
    ''' filtering on it will not refresh.
    ''' </summary>
    Public Overridable Property fldId As Long
        Get
            Return pvId
        End Get
        Set(ByVal value As Long)
            pvId = value
            NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldStateCd As String
        Get
            Return pvStateCd
        End Get
        Set(ByVal value As String)
            pvStateCd = value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property

    Public Overridable Property fldLanguageCd As String
        Get
            Return pvLanguageCd
        End Get
        Set(ByVal value As String)
            pvLanguageCd = value
            NotifyPropertyChanged("fldLanguageCd")
        End Set
    End Property

    Public Overridable Property fldOwnInd As String
        Get
            Return pvOwnInd
        End Get
        Set(ByVal value As String)
            pvOwnInd = value
            NotifyPropertyChanged("fldOwnInd")
        End Set
    End Property

    Public Overridable Property fldName As String
        Get
            Return pvName
        End Get
        Set(ByVal value As String)
            pvName = value
            NotifyPropertyChanged("fldName")
        End Set
    End Property

    Public Overridable Property fldDescription As String
        Get
            Return pvDescription
        End Get
        Set(ByVal value As String)
            pvDescription = value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Public Overridable Property fldComment As String
        Get
            Return pvComment
        End Get
        Set(ByVal value As String)
            pvComment = value
            NotifyPropertyChanged("fldComment")
        End Set
    End Property

    Public Overridable Property fldCountryIsoCd As String
        Get
            Return pvCountryIsoCd
        End Get
        Set(ByVal value As String)
            pvCountryIsoCd = value
            NotifyPropertyChanged("fldCountryIsoCd")
            ' Also raises a change for CountryName, so anything bound to that name re-reads it
            ' whenever the country code changes.
            NotifyPropertyChanged("CountryName")
        End Set
    End Property

    Public Overridable Property fldState As String
        Get
            Return pvState
        End Get
        Set(ByVal value As String)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property

    Public Overridable Property fldPostalCode As String
        Get
            Return pvPostalCode
        End Get
        Set(ByVal value As String)
            pvPostalCode = value
            NotifyPropertyChanged("fldPostalCode")
        End Set
    End Property

    Public Overridable Property fldCityName As String
        Get
            Return pvCityName
        End Get
        Set(ByVal value As String)
            pvCityName = value
            NotifyPropertyChanged("fldCityName")
        End Set
    End Property

    Public Overridable Property fldPostBox As String
        Get
            Return pvPostBox
        End Get
        Set(ByVal value As String)
            pvPostBox = value
            NotifyPropertyChanged("fldPostBox")
        End Set
    End Property

    Public Overridable Property fldAddressLine1 As String
        Get
            Return pvAddressLine1
        End Get
        Set(ByVal value As String)
            pvAddressLine1 = value
            NotifyPropertyChanged("fldAddressLine1")
        End Set
    End Property

    Public Overridable Property fldAddressLine2 As String
        Get
            Return pvAddressLine2
        End Get
        Set(ByVal value As String)
            pvAddressLine2 = value
            NotifyPropertyChanged("fldAddressLine2")
        End Set
    End Property

    Public Overridable Property fldAddressLine3 As String
        Get
            Return pvAddressLine3
        End Get
        Set(ByVal value As String)
            pvAddressLine3 = value
            NotifyPropertyChanged("fldAddressLine3")
        End Set
    End Property

    Public Overridable Property fldRELUid As String
        Get
            Return pvRELUid
        End Get
        Set(ByVal value As String)
            pvRELUid = value
            NotifyPropertyChanged("fldRELUid")
        End Set
    End Property

    Public Overridable Property fldVatCountryCd As String
        Get
            Return pvVatCountryCd
        End Get
        Set(ByVal value As String)
            pvVatCountryCd = value
            NotifyPropertyChanged("fldVatCountryCd")
        End Set
    End Property

    Public Overridable Property fldVatNr As String
        Get
            Return pvVatNr
        End Get
        Set(ByVal value As String)
            pvVatNr = value
            NotifyPropertyChanged("fldVatNr")
        End Set
    End Property

    Public Overridable Property fldVatLastValidate As Date
        Get
            Return pvVatLastValidate
        End Get
        Set(ByVal value As Date)
            pvVatLastValidate = value
            NotifyPropertyChanged("fldVatLastValidate")
        End Set
    End Property

    Public Overridable Property fldLegalForm As String
        Get
            Return pvLegalForm
        End Get
        Set(ByVal value As String)
            pvLegalForm = value
            NotifyPropertyChanged("fldLegalForm")
        End Set
    End Property

    Public Overridable Property fldIban As String
        Get
            Return pvIban
        End Get
        Set(ByVal value As String)
            pvIban = value
            NotifyPropertyChanged("fldIban")
        End Set
    End Property

    Public Overridable Property fldBicSwift As String
        Get
            Return pvBicSwift
        End Get
        Set(ByVal value As String)
            pvBicSwift = value
            NotifyPropertyChanged("fldBicSwift")
        End Set
    End Property

    Public Overridable Property fldDomiciliationNr As String
        Get
            Return pvDomiciliationNr
        End Get
        Set(ByVal value As String)
            pvDomiciliationNr = value
            NotifyPropertyChanged("fldDomiciliationNr")
        End Set
    End Property

    Public Overridable Property fldDummy200 As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal value As String)
            pvDummy200 = value
            NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

    ''' <summary>
    ''' Resets through the setters, so every field raises its notification. Strings become
    ''' String.Empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

        fldId = 0
        fldStateCd = String.Empty
        fldLanguageCd = String.Empty
        fldOwnInd = String.Empty
        fldName = String.Empty
        fldDescription = String.Empty
        fldComment = String.Empty
        fldCountryIsoCd = String.Empty
        fldState = String.Empty
        fldPostalCode = String.Empty
        fldCityName = String.Empty
        fldPostBox = String.Empty
        fldAddressLine1 = String.Empty
        fldAddressLine2 = String.Empty
        fldAddressLine3 = String.Empty
        fldRELUid = String.Empty
        fldVatCountryCd = String.Empty
        fldVatNr = String.Empty
        ' Assigning Nothing to a Date gives Date.MinValue. FillStruct sends that value as 0, which
        ' FillType reads back as the OLE Automation epoch rather than Date.MinValue.
        fldVatLastValidate = Nothing
        fldLegalForm = String.Empty
        fldIban = String.Empty
        fldBicSwift = String.Empty
        fldDomiciliationNr = String.Empty
        fldDummy200 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field of the runtime object, inherited ones included, without
    ''' running the setters, so no notifications fire. The cast succeeds only when this instance is
    ''' a TRELCompaExt or derives from it; on a plain TRELCompaBase it throws InvalidCastException.
    ''' </summary>
    Public Overridable Function ShallowClone() As TRELCompaExt
        Return CType(Me.MemberwiseClone(), TRELCompaExt)
    End Function

    ''' <summary>
    ''' Builds a new TRELCompaExt and copies each value through its setters. The values are strings,
    ''' which are immutable, plus a Long and a Date, so sharing the string references gives the same
    ''' result as copying them. Because the result is created here rather than cast, this works
    ''' whatever the runtime type of Me is.
    ''' </summary>
    Public Overridable Function DeepClone() As TRELCompaExt
        Dim retTRELCompaExt As New TRELCompaExt
        retTRELCompaExt.fldId = Me.fldId
        retTRELCompaExt.fldStateCd = Me.fldStateCd
        retTRELCompaExt.fldLanguageCd = Me.fldLanguageCd
        retTRELCompaExt.fldOwnInd = Me.fldOwnInd
        retTRELCompaExt.fldName = Me.fldName
        retTRELCompaExt.fldDescription = Me.fldDescription
        retTRELCompaExt.fldComment = Me.fldComment
        retTRELCompaExt.fldCountryIsoCd = Me.fldCountryIsoCd
        retTRELCompaExt.fldState = Me.fldState
        retTRELCompaExt.fldPostalCode = Me.fldPostalCode
        retTRELCompaExt.fldCityName = Me.fldCityName
        retTRELCompaExt.fldPostBox = Me.fldPostBox
        retTRELCompaExt.fldAddressLine1 = Me.fldAddressLine1
        retTRELCompaExt.fldAddressLine2 = Me.fldAddressLine2
        retTRELCompaExt.fldAddressLine3 = Me.fldAddressLine3
        retTRELCompaExt.fldRELUid = Me.fldRELUid
        retTRELCompaExt.fldVatCountryCd = Me.fldVatCountryCd
        retTRELCompaExt.fldVatNr = Me.fldVatNr
        retTRELCompaExt.fldVatLastValidate = Me.fldVatLastValidate
        retTRELCompaExt.fldLegalForm = Me.fldLegalForm
        retTRELCompaExt.fldIban = Me.fldIban
        retTRELCompaExt.fldBicSwift = Me.fldBicSwift
        retTRELCompaExt.fldDomiciliationNr = Me.fldDomiciliationNr
        retTRELCompaExt.fldDummy200 = Me.fldDummy200
        Return retTRELCompaExt
    End Function

    ''' <summary>
    ''' The function name doubles as the accumulator. Each of the 24 values is followed by the |@|
    ''' separator and the last one is trimmed below, giving 24 segments in the order Deserialize
    ''' reads them. A Nothing string appends as empty, so an unset field becomes an empty segment.
    ''' Values must not contain |@| themselves, or every later field shifts by one position when
    ''' read back.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Serialize = String.Empty

        Serialize &= fldId.ToString & "|@|"
        Serialize &= fldStateCd & "|@|"
        Serialize &= fldLanguageCd & "|@|"
        Serialize &= fldOwnInd & "|@|"
        Serialize &= fldName & "|@|"
        Serialize &= fldDescription & "|@|"
        Serialize &= fldComment & "|@|"
        Serialize &= fldCountryIsoCd & "|@|"
        Serialize &= fldState & "|@|"
        Serialize &= fldPostalCode & "|@|"
        Serialize &= fldCityName & "|@|"
        Serialize &= fldPostBox & "|@|"
        Serialize &= fldAddressLine1 & "|@|"
        Serialize &= fldAddressLine2 & "|@|"
        Serialize &= fldAddressLine3 & "|@|"
        Serialize &= fldRELUid & "|@|"
        Serialize &= fldVatCountryCd & "|@|"
        Serialize &= fldVatNr & "|@|"
        ' Date.ToString formats with the current culture, and Deserialize parses it back with the
        ' current culture, so the round trip needs the same culture on both sides.
        Serialize &= fldVatLastValidate.ToString & "|@|"
        Serialize &= fldLegalForm & "|@|"
        Serialize &= fldIban & "|@|"
        Serialize &= fldBicSwift & "|@|"
        Serialize &= fldDomiciliationNr & "|@|"
        Serialize &= fldDummy200 & "|@|"

        ' Drops the trailing |@|. Example: values 7 and A followed by 22 empty strings build
        ' 7|@|A|@| plus 22 more separators, 74 characters. Trimming leaves 71 characters with 23
        ' separators, which is 24 segments. The string is never shorter than 69 characters, so
        ' Remove cannot fail.
        Serialize = Serialize.Remove(Serialize.Length - 3)

    End Function

    ''' <summary>
    ''' Loads the values into this instance and returns it cast to TRELCompaExt; no new object is
    ''' built. Segments map by position, so the input needs at least 24 segments or
    ''' IndexOutOfRangeException is raised, and any extra segments are ignored. As with any object
    ''' that is not a TRELCompaExt, the final cast throws.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TRELCompaExt

        Dim retW() As String

        retW = Split(pString, "|@|")

        ' The string-to-Long assignment here and the string-to-Date one below rely on implicit
        ' Visual Basic conversion. A segment that does not parse, such as an empty one, throws
        ' InvalidCastException after the earlier fields have already been overwritten.
        fldId = retW(0)
        fldStateCd = retW(1)
        fldLanguageCd = retW(2)
        fldOwnInd = retW(3)
        fldName = retW(4)
        fldDescription = retW(5)
        fldComment = retW(6)
        fldCountryIsoCd = retW(7)
        fldState = retW(8)
        fldPostalCode = retW(9)
        fldCityName = retW(10)
        fldPostBox = retW(11)
        fldAddressLine1 = retW(12)
        fldAddressLine2 = retW(13)
        fldAddressLine3 = retW(14)
        fldRELUid = retW(15)
        fldVatCountryCd = retW(16)
        fldVatNr = retW(17)
        fldVatLastValidate = retW(18)
        fldLegalForm = retW(19)
        fldIban = retW(20)
        fldBicSwift = retW(21)
        fldDomiciliationNr = retW(22)
        fldDummy200 = retW(23)

        Return CType(Me, TRELCompaExt)

    End Function

    ''' <summary>
    ''' Copies every value into a new TRELCOMPAStruct whose field names differ only by the capital
    ''' F. The date is the only value that changes representation.
    ''' </summary>
    Public Function FillStruct() As TRELCOMPAStruct

        Dim pTRELCOMPAStruct As New TRELCOMPAStruct

        pTRELCOMPAStruct.FldId = fldId
        pTRELCOMPAStruct.FldStateCd = fldStateCd
        pTRELCOMPAStruct.FldLanguageCd = fldLanguageCd
        pTRELCOMPAStruct.FldOwnInd = fldOwnInd
        pTRELCOMPAStruct.FldName = fldName
        pTRELCOMPAStruct.FldDescription = fldDescription
        pTRELCOMPAStruct.FldComment = fldComment
        pTRELCOMPAStruct.FldCountryIsoCd = fldCountryIsoCd
        pTRELCOMPAStruct.FldState = fldState
        pTRELCOMPAStruct.FldPostalCode = fldPostalCode
        pTRELCOMPAStruct.FldCityName = fldCityName
        pTRELCOMPAStruct.FldPostBox = fldPostBox
        pTRELCOMPAStruct.FldAddressLine1 = fldAddressLine1
        pTRELCOMPAStruct.FldAddressLine2 = fldAddressLine2
        pTRELCOMPAStruct.FldAddressLine3 = fldAddressLine3
        pTRELCOMPAStruct.FldRELUid = fldRELUid
        pTRELCOMPAStruct.FldVatCountryCd = fldVatCountryCd
        pTRELCOMPAStruct.FldVatNr = fldVatNr
        ' ToOADate returns 0 for Date.MinValue, so an unset date travels as 0.
        pTRELCOMPAStruct.FldVatLastValidate = fldVatLastValidate.ToOADate
        pTRELCOMPAStruct.FldLegalForm = fldLegalForm
        pTRELCOMPAStruct.FldIban = fldIban
        pTRELCOMPAStruct.FldBicSwift = fldBicSwift
        pTRELCOMPAStruct.FldDomiciliationNr = fldDomiciliationNr
        pTRELCOMPAStruct.FldDummy200 = fldDummy200

        Return pTRELCOMPAStruct
    End Function


    ''' <summary>
    ''' Copies every struct field through the setters. Strings are stored as given.
    ''' </summary>
    Public Sub FillType(ByVal pTRELCOMPAStruct As TRELCOMPAStruct)

        fldId = pTRELCOMPAStruct.FldId
        fldStateCd = pTRELCOMPAStruct.FldStateCd
        fldLanguageCd = pTRELCOMPAStruct.FldLanguageCd
        fldOwnInd = pTRELCOMPAStruct.FldOwnInd
        fldName = pTRELCOMPAStruct.FldName
        fldDescription = pTRELCOMPAStruct.FldDescription
        fldComment = pTRELCOMPAStruct.FldComment
        fldCountryIsoCd = pTRELCOMPAStruct.FldCountryIsoCd
        fldState = pTRELCOMPAStruct.FldState
        fldPostalCode = pTRELCOMPAStruct.FldPostalCode
        fldCityName = pTRELCOMPAStruct.FldCityName
        fldPostBox = pTRELCOMPAStruct.FldPostBox
        fldAddressLine1 = pTRELCOMPAStruct.FldAddressLine1
        fldAddressLine2 = pTRELCOMPAStruct.FldAddressLine2
        fldAddressLine3 = pTRELCOMPAStruct.FldAddressLine3
        fldRELUid = pTRELCOMPAStruct.FldRELUid
        fldVatCountryCd = pTRELCOMPAStruct.FldVatCountryCd
        fldVatNr = pTRELCOMPAStruct.FldVatNr
        ' Date.FromOADate(0) is the OLE Automation epoch, so a date that was Date.MinValue before
        ' FillStruct comes back as that epoch. Doubles outside the OLE Automation range make
        ' FromOADate throw ArgumentException.
        fldVatLastValidate = Date.FromOADate(pTRELCOMPAStruct.FldVatLastValidate)
        fldLegalForm = pTRELCOMPAStruct.FldLegalForm
        fldIban = pTRELCOMPAStruct.FldIban
        fldBicSwift = pTRELCOMPAStruct.FldBicSwift
        fldDomiciliationNr = pTRELCOMPAStruct.FldDomiciliationNr
        fldDummy200 = pTRELCOMPAStruct.FldDummy200

    End Sub


    ''' <summary>
    ''' Same copy as FillStruct, but returned through a ByRef parameter. The caller's variable is
    ''' replaced by a new struct, so whatever was passed in is discarded rather than filled.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTRELCOMPAStruct As TRELCOMPAStruct)

        pTRELCOMPAStruct = New TRELCOMPAStruct
        pTRELCOMPAStruct.FldId = fldId
        pTRELCOMPAStruct.FldStateCd = fldStateCd
        pTRELCOMPAStruct.FldLanguageCd = fldLanguageCd
        pTRELCOMPAStruct.FldOwnInd = fldOwnInd
        pTRELCOMPAStruct.FldName = fldName
        pTRELCOMPAStruct.FldDescription = fldDescription
        pTRELCOMPAStruct.FldComment = fldComment
        pTRELCOMPAStruct.FldCountryIsoCd = fldCountryIsoCd
        pTRELCOMPAStruct.FldState = fldState
        pTRELCOMPAStruct.FldPostalCode = fldPostalCode
        pTRELCOMPAStruct.FldCityName = fldCityName
        pTRELCOMPAStruct.FldPostBox = fldPostBox
        pTRELCOMPAStruct.FldAddressLine1 = fldAddressLine1
        pTRELCOMPAStruct.FldAddressLine2 = fldAddressLine2
        pTRELCOMPAStruct.FldAddressLine3 = fldAddressLine3
        pTRELCOMPAStruct.FldRELUid = fldRELUid
        pTRELCOMPAStruct.FldVatCountryCd = fldVatCountryCd
        pTRELCOMPAStruct.FldVatNr = fldVatNr
        pTRELCOMPAStruct.FldVatLastValidate = fldVatLastValidate.ToOADate
        pTRELCOMPAStruct.FldLegalForm = fldLegalForm
        pTRELCOMPAStruct.FldIban = fldIban
        pTRELCOMPAStruct.FldBicSwift = fldBicSwift
        pTRELCOMPAStruct.FldDomiciliationNr = fldDomiciliationNr
        pTRELCOMPAStruct.FldDummy200 = fldDummy200

    End Sub

    ''' <summary>
    ''' Performs the same field-by-field load as FillType, including the OLE Automation date
    ''' conversion, so the two methods give identical results.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTRELCOMPAStruct As TRELCOMPAStruct)

        fldId = pTRELCOMPAStruct.FldId
        fldStateCd = pTRELCOMPAStruct.FldStateCd
        fldLanguageCd = pTRELCOMPAStruct.FldLanguageCd
        fldOwnInd = pTRELCOMPAStruct.FldOwnInd
        fldName = pTRELCOMPAStruct.FldName
        fldDescription = pTRELCOMPAStruct.FldDescription
        fldComment = pTRELCOMPAStruct.FldComment
        fldCountryIsoCd = pTRELCOMPAStruct.FldCountryIsoCd
        fldState = pTRELCOMPAStruct.FldState
        fldPostalCode = pTRELCOMPAStruct.FldPostalCode
        fldCityName = pTRELCOMPAStruct.FldCityName
        fldPostBox = pTRELCOMPAStruct.FldPostBox
        fldAddressLine1 = pTRELCOMPAStruct.FldAddressLine1
        fldAddressLine2 = pTRELCOMPAStruct.FldAddressLine2
        fldAddressLine3 = pTRELCOMPAStruct.FldAddressLine3
        fldRELUid = pTRELCOMPAStruct.FldRELUid
        fldVatCountryCd = pTRELCOMPAStruct.FldVatCountryCd
        fldVatNr = pTRELCOMPAStruct.FldVatNr
        fldVatLastValidate = Date.FromOADate(pTRELCOMPAStruct.FldVatLastValidate)
        fldLegalForm = pTRELCOMPAStruct.FldLegalForm
        fldIban = pTRELCOMPAStruct.FldIban
        fldBicSwift = pTRELCOMPAStruct.FldBicSwift
        fldDomiciliationNr = pTRELCOMPAStruct.FldDomiciliationNr
        fldDummy200 = pTRELCOMPAStruct.FldDummy200

    End Sub

End Class

End Namespace
