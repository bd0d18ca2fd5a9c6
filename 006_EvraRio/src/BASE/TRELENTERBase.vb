' Holds one record of 25 values (an id, state and language codes, a name and texts, a postal
' address, VAT data, company and bank identifiers) behind properties whose setters each raise a
' change notification, and copies that record between forms. Serialize writes the fields in a
' fixed order separated by "|@|", and Deserialize reads them back by position, so both must keep
' the same order. FillStruct and FillType exchange the values with a TRELENTERStruct, and the
' Thrift pair does the same through late binding on any object with matching member names.
' TRELENTERCollBase holds TRELEnterExt items and joins their serialized lines with "|#|", so text
' is split into items first and then into fields.
Imports EvraRio.EXT
Imports EvraRio.STRUCT
Imports WellaVan
Imports System.Collections.ObjectModel
Namespace BASE

''' <summary>
''' Marks the type for .NET binary serialization; the attribute is not inherited, so a derived class
''' needs its own attribute to be serialized that way.
''' </summary>
<Serializable()>
Public Class TRELENTERBase

        Inherits GLBTypeBase

#Region "Declarations"

    ''' <summary>
    ''' Backing fields, one for each fld property below; apart from ShallowClone, the methods here
    ''' read and write them only through those properties, so overrides and change notification
    ''' apply.
    ''' </summary>
    Private pvId As Long

    Private pvStateCd As String
    Private pvLanguageCd As String
    Private pvRELUid As String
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
    Private pvVatCountryCd As String
    Private pvVatNr As String
    ''' <summary>
    ''' A Date is a value type, so this field is never Nothing; Clear sets it to the Date default
    ''' value, which Serialize still writes as text.
    ''' </summary>
    Private pvVatLastValidate As Date
    Private pvEnterNr As String
    Private pvLegalForm As String
    Private pvIban As String
    Private pvBicSwift As String
    Private pvDomiciliationNr As String
    Private pvDummy200 As String

#End Region

#Region "Properties"

   ''' <summary>
   ''' Every property follows this pattern: the getter returns the backing field, and the setter
   ''' stores the value and then raises NotifyPropertyChanged with the property's own name, even
   ''' when the new value equals the old one. The properties are Overridable, and the methods below
   ''' use Me.fld..., so they reach any override in a derived class.
   ''' </summary>
   Public Overridable Property fldId As Long
        Get
            fldId = pvId
        End Get
        Set(ByVal value As Long)
            pvId = value
            NotifyPropertyChanged("fldId")
        End Set
    End Property



   Public Overridable Property fldStateCd As String
        Get
            fldStateCd = pvStateCd
        End Get
        Set(ByVal value As String)
            pvStateCd = value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property



   Public Overridable Property fldLanguageCd As String
        Get
            fldLanguageCd = pvLanguageCd
        End Get
        Set(ByVal value As String)
            pvLanguageCd = value
            NotifyPropertyChanged("fldLanguageCd")
        End Set
    End Property



   Public Overridable Property fldRELUid As String
        Get
            fldRELUid = pvRELUid
        End Get
        Set(ByVal value As String)
            pvRELUid = value
            NotifyPropertyChanged("fldRELUid")
        End Set
    End Property



   Public Overridable Property fldOwnInd As String
        Get
            fldOwnInd = pvOwnInd
        End Get
        Set(ByVal value As String)
            pvOwnInd = value
            NotifyPropertyChanged("fldOwnInd")
        End Set
    End Property



   Public Overridable Property fldName As String
        Get
            fldName = pvName
        End Get
        Set(ByVal value As String)
            pvName = value
            NotifyPropertyChanged("fldName")
        End Set
    End Property



   Public Overridable Property fldDescription As String
        Get
            fldDescription = pvDescription
        End Get
        Set(ByVal value As String)
            pvDescription = value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property



   Public Overridable Property fldComment As String
        Get
            fldComment = pvComment
        End Get
        Set(ByVal value As String)
            pvComment = value
            NotifyPropertyChanged("fldComment")
        End Set
    End Property



   Public Overridable Property fldCountryIsoCd As String
        Get
            fldCountryIsoCd = pvCountryIsoCd
        End Get
        Set(ByVal value As String)
            pvCountryIsoCd = value
            NotifyPropertyChanged("fldCountryIsoCd")
        End Set
    End Property



   Public Overridable Property fldState As String
        Get
            fldState = pvState
        End Get
        Set(ByVal value As String)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property



   Public Overridable Property fldPostalCode As String
        Get
            fldPostalCode = pvPostalCode
        End Get
        Set(ByVal value As String)
            pvPostalCode = value
            NotifyPropertyChanged("fldPostalCode")
        End Set
    End Property



   Public Overridable Property fldCityName As String
        Get
            fldCityName = pvCityName
        End Get
        Set(ByVal value As String)
            pvCityName = value
            NotifyPropertyChanged("fldCityName")
        End Set
    End Property



   Public Overridable Property fldPostBox As String
        Get
            fldPostBox = pvPostBox
        End Get
        Set(ByVal value As String)
            pvPostBox = value
            NotifyPropertyChanged("fldPostBox")
        End Set
    End Property



   Public Overridable Property fldAddressLine1 As String
        Get
            fldAddressLine1 = pvAddressLine1
        End Get
        Set(ByVal value As String)
            pvAddressLine1 = value
            NotifyPropertyChanged("fldAddressLine1")
        End Set
    End Property



   Public Overridable Property fldAddressLine2 As String
        Get
            fldAddressLine2 = pvAddressLine2
        End Get
        Set(ByVal value As String)
            pvAddressLine2 = value
            NotifyPropertyChanged("fldAddressLine2")
        End Set
    End Property



   Public Overridable Property fldAddressLine3 As String
        Get
            fldAddressLine3 = pvAddressLine3
        End Get
        Set(ByVal value As String)
            pvAddressLine3 = value
            NotifyPropertyChanged("fldAddressLine3")
        End Set
    End Property



   Public Overridable Property fldVatCountryCd As String
        Get
            fldVatCountryCd = pvVatCountryCd
        End Get
        Set(ByVal value As String)
            pvVatCountryCd = value
            NotifyPropertyChanged("fldVatCountryCd")
        End Set
    End Property

    Public Overridable Property fldVatNr As String
        Get
            fldVatNr = pvVatNr
        End Get
        Set(ByVal value As String)
            pvVatNr = value
            NotifyPropertyChanged("fldVatNr")
        End Set
    End Property

    Public Overridable Property fldVatLastValidate As Date
        Get
            fldVatLastValidate = pvVatLastValidate
        End Get
        Set(ByVal value As Date)
            pvVatLastValidate = value
            NotifyPropertyChanged("fldVatLastValidate")
        End Set
    End Property

    Public Overridable Property fldEnterNr As String
        Get
            fldEnterNr = pvEnterNr
        End Get
        Set(ByVal value As String)
            pvEnterNr = value
            NotifyPropertyChanged("fldEnterNr")
        End Set
    End Property

    Public Overridable Property fldLegalForm As String
        Get
            fldLegalForm = pvLegalForm
        End Get
        Set(ByVal value As String)
            pvLegalForm = value
            NotifyPropertyChanged("fldLegalForm")
        End Set
    End Property

    Public Overridable Property fldIban As String
        Get
            fldIban = pvIban
        End Get
        Set(ByVal value As String)
            pvIban = value
            NotifyPropertyChanged("fldIban")
        End Set
    End Property

    Public Overridable Property fldBicSwift As String
        Get
            fldBicSwift = pvBicSwift
        End Get
        Set(ByVal value As String)
            pvBicSwift = value
            NotifyPropertyChanged("fldBicSwift")
        End Set
    End Property

    Public Overridable Property fldDomiciliationNr As String
        Get
            fldDomiciliationNr = pvDomiciliationNr
        End Get
        Set(ByVal value As String)
            pvDomiciliationNr = value
            NotifyPropertyChanged("fldDomiciliationNr")
        End Set
    End Property

    Public Overridable Property fldDummy200 As String
        Get
            fldDummy200 = pvDummy200
        End Get
        Set(ByVal value As String)
            pvDummy200 = value
            NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Strings are reset to String.Empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

        ' Assigning through the properties raises one change notification per field, 25 in all,
        ' and runs any derived overrides, so a listener sees the record change one field at a
        ' time.
        Me.fldId = 0
        Me.fldStateCd = String.Empty
        Me.fldLanguageCd = String.Empty
        Me.fldRELUid = String.Empty
        Me.fldOwnInd = String.Empty
        Me.fldName = String.Empty
        Me.fldDescription = String.Empty
        Me.fldComment = String.Empty
        Me.fldCountryIsoCd = String.Empty
        Me.fldState = String.Empty
        Me.fldPostalCode = String.Empty
        Me.fldCityName = String.Empty
        Me.fldPostBox = String.Empty
        Me.fldAddressLine1 = String.Empty
        Me.fldAddressLine2 = String.Empty
        Me.fldAddressLine3 = String.Empty
        Me.fldVatCountryCd = String.Empty
        Me.fldVatNr = String.Empty
        ' Nothing assigned to a Date gives the Date default value, not a null reference, so
        ' fldVatLastValidate still holds a value after Clear.
        Me.fldVatLastValidate = Nothing
        Me.fldEnterNr = String.Empty
        Me.fldLegalForm = String.Empty
        Me.fldIban = String.Empty
        Me.fldBicSwift = String.Empty
        Me.fldDomiciliationNr = String.Empty
        Me.fldDummy200 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field of the runtime object, including fields declared in base
    ''' or derived classes, directly and without the setters, so no change notification is raised.
    ''' The Object result is converted to TRELEnterExt on return, and that conversion succeeds when
    ''' the instance is a TRELEnterExt.
    ''' </summary>
    Overridable Function ShallowClone() As TRELEnterExt

        Return Me.MemberwiseClone()
    End Function

    ''' <summary>
    ''' Builds a fresh TRELEnterExt and copies the 25 values declared here through its setters, so
    ''' the new object raises a notification for each one. Any other state kept in GLBTypeBase or
    ''' TRELEnterExt keeps whatever the TRELEnterExt constructor gives it. Strings are immutable in
    ''' .NET, so sharing them does not link the two objects.
    ''' </summary>
    Overridable Function DeepClone() As TRELEnterExt

        'create a new object
        Dim lvTo As New TRELEnterExt()


        lvTo.fldId = Me.fldId

        lvTo.fldStateCd = Me.fldStateCd

        lvTo.fldLanguageCd = Me.fldLanguageCd

        lvTo.fldRELUid = Me.fldRELUid

        lvTo.fldOwnInd = Me.fldOwnInd

        lvTo.fldName = Me.fldName

        lvTo.fldDescription = Me.fldDescription

        lvTo.fldComment = Me.fldComment

        lvTo.fldCountryIsoCd = Me.fldCountryIsoCd

        lvTo.fldState = Me.fldState

        lvTo.fldPostalCode = Me.fldPostalCode

        lvTo.fldCityName = Me.fldCityName

        lvTo.fldPostBox = Me.fldPostBox

        lvTo.fldAddressLine1 = Me.fldAddressLine1

        lvTo.fldAddressLine2 = Me.fldAddressLine2

        lvTo.fldAddressLine3 = Me.fldAddressLine3

        lvTo.fldVatCountryCd = Me.fldVatCountryCd

        lvTo.fldVatNr = Me.fldVatNr

        lvTo.fldVatLastValidate = Me.fldVatLastValidate

        lvTo.fldEnterNr = Me.fldEnterNr

        lvTo.fldLegalForm = Me.fldLegalForm

        lvTo.fldIban = Me.fldIban

        lvTo.fldBicSwift = Me.fldBicSwift

        lvTo.fldDomiciliationNr = Me.fldDomiciliationNr

        lvTo.fldDummy200 = Me.fldDummy200
        Return lvTo
    End Function

    ''' <summary>
    ''' Writes the 25 values in declaration order, each followed by "|@|", and then drops the last
    ''' separator, giving 25 parts for Deserialize to read back by position. Example: with fldId 7
    ''' and fldStateCd "A", the text starts "7|@|A|@|" and ends with fldDummy200's value.
    ''' </summary>
    Overridable Function Serialize() As String

        Dim lvTRELEnterExt As String = String.Empty

        ' fldId is written as its decimal text, which Deserialize turns back into a Long by
        ' implicit conversion.
        lvTRELEnterExt = lvTRELEnterExt + Me.fldId.ToString() + "|@|"

        ' A string field that is Nothing is written as an empty value.
        lvTRELEnterExt = lvTRELEnterExt + Me.fldStateCd + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldLanguageCd + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldRELUid + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldOwnInd + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldName + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldDescription + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldComment + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldCountryIsoCd + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldState + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldPostalCode + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldCityName + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldPostBox + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldAddressLine1 + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldAddressLine2 + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldAddressLine3 + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldVatCountryCd + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldVatNr + "|@|"

        ' Date.ToString with no format uses the current culture's general date and long time
        ' pattern, so reading it back depends on the same culture being active, and fractions of a
        ' second are not written.
        lvTRELEnterExt = lvTRELEnterExt + Me.fldVatLastValidate.ToString() + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldEnterNr + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldLegalForm + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldIban + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldBicSwift + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldDomiciliationNr + "|@|"

        lvTRELEnterExt = lvTRELEnterExt + Me.fldDummy200 + "|@|"
        ' Removes the last three characters, the "|@|" added after fldDummy200. Example:
        ' "7|@|AB|@|" would become "7|@|AB". The string always holds 25 separators here, so Length
        ' - 3 is never negative.
        lvTRELEnterExt = lvTRELEnterExt.Remove(lvTRELEnterExt.Length - 3)
        Return lvTRELEnterExt
    End Function

    ''' <summary>
    ''' Fills this instance from text made by Serialize and returns the same instance, so the call
    ''' can be chained. The text must split into at least 25 parts; extra parts are ignored. With
    ''' fewer parts, the index access throws IndexOutOfRangeException after the earlier fields have
    ''' already been set. A value that itself contains "|@|" shifts every later field by one
    ''' position.
    ''' </summary>
    Overridable Function Deserialize(ByVal pString As String) As TRELEnterExt
        ' The assignments below rely on Visual Basic's implicit conversions to turn part 0 into a
        ' Long and part 18 into a Date, and these throw InvalidCastException when the text does
        ' not parse, including an empty part.
        Dim lvString() = Split(pString, "|@|")

        'transforms into variables
        Me.fldId = lvString(0)
        Me.fldStateCd = lvString(1)
        Me.fldLanguageCd = lvString(2)
        Me.fldRELUid = lvString(3)
        Me.fldOwnInd = lvString(4)
        Me.fldName = lvString(5)
        Me.fldDescription = lvString(6)
        Me.fldComment = lvString(7)
        Me.fldCountryIsoCd = lvString(8)
        Me.fldState = lvString(9)
        Me.fldPostalCode = lvString(10)
        Me.fldCityName = lvString(11)
        Me.fldPostBox = lvString(12)
        Me.fldAddressLine1 = lvString(13)
        Me.fldAddressLine2 = lvString(14)
        Me.fldAddressLine3 = lvString(15)
        Me.fldVatCountryCd = lvString(16)
        Me.fldVatNr = lvString(17)
        ' The text is parsed with the current culture, so a date written under another culture's
        ' pattern can fail or be read with day and month swapped.
        Me.fldVatLastValidate = lvString(18)
        Me.fldEnterNr = lvString(19)
        Me.fldLegalForm = lvString(20)
        Me.fldIban = lvString(21)
        Me.fldBicSwift = lvString(22)
        Me.fldDomiciliationNr = lvString(23)
        Me.fldDummy200 = lvString(24)

        Deserialize = Me
    End Function

    ''' <summary>
    ''' Copies the 25 values into a new TRELENTERStruct with an object initializer, reading each one
    ''' through this object's getters; FillType does the reverse.
    ''' </summary>
    Function FillStruct() As TRELENTERStruct
        FillStruct = New TRELENTERStruct With {
        .fldId = Me.fldId,
        .fldStateCd = Me.fldStateCd,
        .fldLanguageCd = Me.fldLanguageCd,
        .fldRELUid = Me.fldRELUid,
        .fldOwnInd = Me.fldOwnInd,
        .fldName = Me.fldName,
        .fldDescription = Me.fldDescription,
        .fldComment = Me.fldComment,
        .fldCountryIsoCd = Me.fldCountryIsoCd,
        .fldState = Me.fldState,
        .fldPostalCode = Me.fldPostalCode,
        .fldCityName = Me.fldCityName,
        .fldPostBox = Me.fldPostBox,
        .fldAddressLine1 = Me.fldAddressLine1,
        .fldAddressLine2 = Me.fldAddressLine2,
        .fldAddressLine3 = Me.fldAddressLine3,
        .fldVatCountryCd = Me.fldVatCountryCd,
        .fldVatNr = Me.fldVatNr,
        .fldVatLastValidate = Me.fldVatLastValidate,
        .fldEnterNr = Me.fldEnterNr,
        .fldLegalForm = Me.fldLegalForm,
        .fldIban = Me.fldIban,
        .fldBicSwift = Me.fldBicSwift,
        .fldDomiciliationNr = Me.fldDomiciliationNr,
        .fldDummy200 = Me.fldDummy200
        }
    End Function

    ''' <summary>
    ''' Sets all 25 properties from pTRELENTERStruct in declaration order and raises one change
    ''' notification per property.
    ''' </summary>
    Sub FillType(ByVal pTRELENTERStruct As TRELENTERStruct)
        Me.fldId = pTRELENTERStruct.fldId
        Me.fldStateCd = pTRELENTERStruct.fldStateCd
        Me.fldLanguageCd = pTRELENTERStruct.fldLanguageCd
        Me.fldRELUid = pTRELENTERStruct.fldRELUid
        Me.fldOwnInd = pTRELENTERStruct.fldOwnInd
        Me.fldName = pTRELENTERStruct.fldName
        Me.fldDescription = pTRELENTERStruct.fldDescription
        Me.fldComment = pTRELENTERStruct.fldComment
        Me.fldCountryIsoCd = pTRELENTERStruct.fldCountryIsoCd
        Me.fldState = pTRELENTERStruct.fldState
        Me.fldPostalCode = pTRELENTERStruct.fldPostalCode
        Me.fldCityName = pTRELENTERStruct.fldCityName
        Me.fldPostBox = pTRELENTERStruct.fldPostBox
        Me.fldAddressLine1 = pTRELENTERStruct.fldAddressLine1
        Me.fldAddressLine2 = pTRELENTERStruct.fldAddressLine2
        Me.fldAddressLine3 = pTRELENTERStruct.fldAddressLine3
        Me.fldVatCountryCd = pTRELENTERStruct.fldVatCountryCd
        Me.fldVatNr = pTRELENTERStruct.fldVatNr
        Me.fldVatLastValidate = pTRELENTERStruct.fldVatLastValidate
        Me.fldEnterNr = pTRELENTERStruct.fldEnterNr
        Me.fldLegalForm = pTRELENTERStruct.fldLegalForm
        Me.fldIban = pTRELENTERStruct.fldIban
        Me.fldBicSwift = pTRELENTERStruct.fldBicSwift
        Me.fldDomiciliationNr = pTRELENTERStruct.fldDomiciliationNr
        Me.fldDummy200 = pTRELENTERStruct.fldDummy200
    End Sub

    'structure used for thrift transfer
    Sub FillStructThrift(ByRef pTRELENTERStruct As Object)
        ' pTRELENTERStruct is typed Object, so each member assignment is late-bound and resolved
        ' by name at run time. The object needs writable members with these 25 names, or a
        ' MissingMemberException is thrown partway through, and each value is converted to the
        ' target member's type at run time.
        pTRELENTERStruct.fldId = Me.fldId
        pTRELENTERStruct.fldStateCd = Me.fldStateCd
        pTRELENTERStruct.fldLanguageCd = Me.fldLanguageCd
        pTRELENTERStruct.fldRELUid = Me.fldRELUid
        pTRELENTERStruct.fldOwnInd = Me.fldOwnInd
        pTRELENTERStruct.fldName = Me.fldName
        pTRELENTERStruct.fldDescription = Me.fldDescription
        pTRELENTERStruct.fldComment = Me.fldComment
        pTRELENTERStruct.fldCountryIsoCd = Me.fldCountryIsoCd
        pTRELENTERStruct.fldState = Me.fldState
        pTRELENTERStruct.fldPostalCode = Me.fldPostalCode
        pTRELENTERStruct.fldCityName = Me.fldCityName
        pTRELENTERStruct.fldPostBox = Me.fldPostBox
        pTRELENTERStruct.fldAddressLine1 = Me.fldAddressLine1
        pTRELENTERStruct.fldAddressLine2 = Me.fldAddressLine2
        pTRELENTERStruct.fldAddressLine3 = Me.fldAddressLine3
        pTRELENTERStruct.fldVatCountryCd = Me.fldVatCountryCd
        pTRELENTERStruct.fldVatNr = Me.fldVatNr
        pTRELENTERStruct.fldVatLastValidate = Me.fldVatLastValidate
        pTRELENTERStruct.fldEnterNr = Me.fldEnterNr
        pTRELENTERStruct.fldLegalForm = Me.fldLegalForm
        pTRELENTERStruct.fldIban = Me.fldIban
        pTRELENTERStruct.fldBicSwift = Me.fldBicSwift
        pTRELENTERStruct.fldDomiciliationNr = Me.fldDomiciliationNr
        pTRELENTERStruct.fldDummy200 = Me.fldDummy200
    End Sub

    ''' <summary>
    ''' The reverse of FillStructThrift: reads each member from the late-bound object by name and
    ''' converts it to the property's type, so fldId must hold something convertible to Long and
    ''' fldVatLastValidate something convertible to Date.
    ''' </summary>
    Sub FillTypeThrift(ByVal pTRELENTERStruct As Object)
        Me.fldId = pTRELENTERStruct.fldId
        Me.fldStateCd = pTRELENTERStruct.fldStateCd
        Me.fldLanguageCd = pTRELENTERStruct.fldLanguageCd
        Me.fldRELUid = pTRELENTERStruct.fldRELUid
        Me.fldOwnInd = pTRELENTERStruct.fldOwnInd
        Me.fldName = pTRELENTERStruct.fldName
        Me.fldDescription = pTRELENTERStruct.fldDescription
        Me.fldComment = pTRELENTERStruct.fldComment
        Me.fldCountryIsoCd = pTRELENTERStruct.fldCountryIsoCd
        Me.fldState = pTRELENTERStruct.fldState
        Me.fldPostalCode = pTRELENTERStruct.fldPostalCode
        Me.fldCityName = pTRELENTERStruct.fldCityName
        Me.fldPostBox = pTRELENTERStruct.fldPostBox
        Me.fldAddressLine1 = pTRELENTERStruct.fldAddressLine1
        Me.fldAddressLine2 = pTRELENTERStruct.fldAddressLine2
        Me.fldAddressLine3 = pTRELENTERStruct.fldAddressLine3
        Me.fldVatCountryCd = pTRELENTERStruct.fldVatCountryCd
        Me.fldVatNr = pTRELENTERStruct.fldVatNr
        Me.fldVatLastValidate = pTRELENTERStruct.fldVatLastValidate
        Me.fldEnterNr = pTRELENTERStruct.fldEnterNr
        Me.fldLegalForm = pTRELENTERStruct.fldLegalForm
        Me.fldIban = pTRELENTERStruct.fldIban
        Me.fldBicSwift = pTRELENTERStruct.fldBicSwift
        Me.fldDomiciliationNr = pTRELENTERStruct.fldDomiciliationNr
        Me.fldDummy200 = pTRELENTERStruct.fldDummy200
    End Sub


#End Region

End Class
''' <summary>
''' A Collection of TRELEnterExt items with cloning and text serialization; the clone methods build
''' a TRELEnterCollExt, and Deserialize returns this instance as one.
''' </summary>
<Serializable()>
Public Class TRELENTERCollBase

    Inherits Collection(Of TRELEnterExt)

#Region "Methods"

    ''' <summary>
    ''' Builds a new list holding the same items, so adding to or removing from the clone does not
    ''' change the original.
    ''' </summary>
    Overridable Function ShallowClone() As Collection(Of TRELEnterExt)

        ' The new collection holds the same item references, so a change made to an item through
        ' one collection is visible through the other.
        Dim lvTo As New TRELEnterCollExt()
        For Each lvFromItem As TRELEnterExt In Me
            lvTo.Add(lvFromItem)
        Next
        Return lvTo
    End Function

    ''' <summary>
    ''' Builds a new TRELEnterCollExt whose items are DeepClone copies made one by one in the same
    ''' order, so editing an item in the copy leaves the original item unchanged.
    ''' </summary>
    Overridable Function DeepClone() As Collection(Of TRELEnterExt)

        'create a new object
        Dim lvTo As New TRELEnterCollExt()
        Dim lvToItem As TRELEnterExt
        For Each lvFromItem In Me
            lvToItem = New TRELEnterExt()
            ' Each copy carries only the 25 values that TRELENTERBase.DeepClone copies.
            lvToItem = lvFromItem.DeepClone()
            lvTo.Add(lvToItem)
        Next

        Return lvTo
    End Function

    ''' <summary>
    ''' Serializes each item in order and joins the results with "|#|", the outer delimiter, while
    ''' "|@|" separates the fields inside each item. An empty collection yields an empty string.
    ''' </summary>
    Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvCollection As String = String.Empty
        For Each lvTRELEnter In Me

            lvString = lvTRELEnter.Serialize()

            'combine multiple items into 1 big string with delimiter |#|
            lvCollection = lvCollection + lvString + "|#|"
        Next


        'remove last |#|
        If lvCollection.Length > 3 Then
            ' Drops the trailing "|#|". Example: two items serialized as X and Y build "X|#|Y|#|"
            ' and return "X|#|Y". Each item's text is longer than three characters, so the test is
            ' false only for an empty collection, whose string stays empty.
            lvCollection = lvCollection.Remove(lvCollection.Length - 3)
        End If

        Return lvCollection
    End Function

    ''' <summary>
    ''' Splits pString on "|#|" and turns each part into a new TRELEnterExt through its Deserialize,
    ''' appending it here. Existing items are kept, so only an empty collection ends up as an exact
    ''' rebuild. If a part has too few fields it throws, and the items added before it stay in the
    ''' collection.
    ''' </summary>
    Function Deserialize(ByVal pString As String) As TRELEnterCollExt
        Dim lvTRELEnterCollExt As TRELEnterExt
        ' An empty string, as Serialize gives for an empty collection, adds no items.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvCollection() = Split(pString, "|#|")
        For Each lvString In lvCollection
            lvTRELEnterCollExt = New TRELEnterExt()
            lvTRELEnterCollExt.Deserialize(lvString)
            ' Add comes from Collection(Of T) and appends at the end, so the items keep their
            ' serialized order.
            Add(lvTRELEnterCollExt)
        Next

        Deserialize = Me
    End Function

#End Region

End Class

End Namespace
