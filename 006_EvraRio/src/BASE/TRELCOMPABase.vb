Imports EvraRio.EXT
Imports EvraRio.STRUCT

Namespace BASE

    ''' <summary>
    ''' One relation record. Its text form is 25 fields joined by "|@|", in the order Serialize
    ''' writes them and Deserialize reads them by index. Adding a field means changing both of
    ''' these, the clones and the fill methods together.
    ''' </summary>
    <Serializable()> _
    Public Class TRELCOMPABase
        Inherits WellaVan.GLBTypeBase

#Region " Primitive properties defs "

        ''' <summary>
        ''' Fields are declared in the same order that Serialize writes them and Deserialize reads
        ''' them. pvId is part 0, pvStateCd is part 1, and so on up to pvDummy198 at part 24. A
        ''' field's position here is therefore its index in the split text.
        ''' </summary>
        Private pvId As Int64
        ''' <summary>
        ''' String fields hold Nothing until Clear or a fill method sets them. Serialize writes
        ''' Nothing as an empty part, and Deserialize reads that part back as an empty string, so
        ''' Nothing never survives a text round trip.
        ''' </summary>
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
        ''' A new instance already holds Date.MinValue here, because that is the default value of a
        ''' DateTime field. Clear sets the same value, so a fresh record and a cleared record both
        ''' read as having no validation date.
        ''' </summary>
        Private pvVatLastValidate As DateTime
        Private pvLegalForm As String
        Private pvIban As String
        Private pvBicSwift As String
        Private pvDomiciliationNr As String
        ''' <summary>
        ''' A signed 16-bit value, from -32768 to 32767. It travels through Serialize, Deserialize
        ''' and both thrift methods, but the transfer structure has no member for it.
        ''' </summary>
        Private pvFlagSet1 As Int16
        ''' <summary>
        ''' This is part 24 of the text form and the last part Deserialize reads. FillStruct and
        ''' FillType pair it with the structure's fldDummy200, while the thrift methods use the
        ''' member name fldDummy198.
        ''' </summary>
        Private pvDummy198 As String

        ''' <summary>
        ''' Every property follows the same pattern: the setter stores the value first and then
        ''' raises a notification named after the property. The setter has no equality check, so
        ''' assigning an unchanged value still notifies. Because the properties are Overridable and
        ''' every method in this class goes through them, a subclass override changes what Clear,
        ''' the clones, serialization and the fill methods read and write.
        ''' </summary>
        Public Overridable Property fldId() As Int64
            Get
                Return pvId
            End Get
            Set(ByVal Value As Int64)
                pvId = Value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldStateCd() As String
            Get
                Return pvStateCd
            End Get
            Set(ByVal Value As String)
                pvStateCd = Value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

        Public Overridable Property fldLanguageCd() As String
            Get
                Return pvLanguageCd
            End Get
            Set(ByVal Value As String)
                pvLanguageCd = Value
                NotifyPropertyChanged("fldLanguageCd")
            End Set
        End Property

        Public Overridable Property fldOwnInd() As String
            Get
                Return pvOwnInd
            End Get
            Set(ByVal Value As String)
                pvOwnInd = Value
                NotifyPropertyChanged("fldOwnInd")
            End Set
        End Property

        Public Overridable Property fldName() As String
            Get
                Return pvName
            End Get
            Set(ByVal Value As String)
                pvName = Value
                NotifyPropertyChanged("fldName")
            End Set
        End Property

        Public Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal Value As String)
                pvDescription = Value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Overridable Property fldComment() As String
            Get
                Return pvComment
            End Get
            Set(ByVal Value As String)
                pvComment = Value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Overridable Property fldCountryIsoCd() As String
            Get
                Return pvCountryIsoCd
            End Get
            Set(ByVal Value As String)
                pvCountryIsoCd = Value
                NotifyPropertyChanged("fldCountryIsoCd")
            End Set
        End Property

        Public Overridable Property fldState() As String
            Get
                Return pvState
            End Get
            Set(ByVal Value As String)
                pvState = Value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldPostalCode() As String
            Get
                Return pvPostalCode
            End Get
            Set(ByVal Value As String)
                pvPostalCode = Value
                NotifyPropertyChanged("fldPostalCode")
            End Set
        End Property

        Public Overridable Property fldCityName() As String
            Get
                Return pvCityName
            End Get
            Set(ByVal Value As String)
                pvCityName = Value
                NotifyPropertyChanged("fldCityName")
            End Set
        End Property

        Public Overridable Property fldPostBox() As String
            Get
                Return pvPostBox
            End Get
            Set(ByVal Value As String)
                pvPostBox = Value
                NotifyPropertyChanged("fldPostBox")
            End Set
        End Property

        Public Overridable Property fldAddressLine1() As String
            Get
                Return pvAddressLine1
            End Get
            Set(ByVal Value As String)
                pvAddressLine1 = Value
                NotifyPropertyChanged("fldAddressLine1")
            End Set
        End Property

        Public Overridable Property fldAddressLine2() As String
            Get
                Return pvAddressLine2
            End Get
            Set(ByVal Value As String)
                pvAddressLine2 = Value
                NotifyPropertyChanged("fldAddressLine2")
            End Set
        End Property

        Public Overridable Property fldAddressLine3() As String
            Get
                Return pvAddressLine3
            End Get
            Set(ByVal Value As String)
                pvAddressLine3 = Value
                NotifyPropertyChanged("fldAddressLine3")
            End Set
        End Property

        Public Overridable Property fldRELUid() As String
            Get
                Return pvRELUid
            End Get
            Set(ByVal Value As String)
                pvRELUid = Value
                NotifyPropertyChanged("fldRELUid")
            End Set
        End Property

        Public Overridable Property fldVatCountryCd() As String
            Get
                Return pvVatCountryCd
            End Get
            Set(ByVal Value As String)
                pvVatCountryCd = Value
                NotifyPropertyChanged("fldVatCountryCd")
            End Set
        End Property

        Public Overridable Property fldVatNr() As String
            Get
                Return pvVatNr
            End Get
            Set(ByVal Value As String)
                pvVatNr = Value
                NotifyPropertyChanged("fldVatNr")
            End Set
        End Property

        ''' <summary>
        ''' The setter's Date parameter and the property's DateTime type are the same type in Visual
        ''' Basic, so no conversion happens here.
        ''' </summary>
        Public Overridable Property fldVatLastValidate() As DateTime
            Get
                Return pvVatLastValidate
            End Get
            Set(ByVal Value As Date)
                pvVatLastValidate = Value
                NotifyPropertyChanged("fldVatLastValidate")
            End Set
        End Property

        Public Overridable Property fldLegalForm() As String
            Get
                Return pvLegalForm
            End Get
            Set(ByVal Value As String)
                pvLegalForm = Value
                NotifyPropertyChanged("fldLegalForm")
            End Set
        End Property

        Public Overridable Property fldIban() As String
            Get
                Return pvIban
            End Get
            Set(ByVal Value As String)
                pvIban = Value
                NotifyPropertyChanged("fldIban")
            End Set
        End Property

        Public Overridable Property fldBicSwift() As String
            Get
                Return pvBicSwift
            End Get
            Set(ByVal Value As String)
                pvBicSwift = Value
                NotifyPropertyChanged("fldBicSwift")
            End Set
        End Property

        Public Overridable Property fldDomiciliationNr() As String
            Get
                Return pvDomiciliationNr
            End Get
            Set(ByVal Value As String)
                pvDomiciliationNr = Value
                NotifyPropertyChanged("fldDomiciliationNr")
            End Set
        End Property

        ''' <summary>
        ''' Every fill path stores this value as given, without interpreting its bits.
        ''' </summary>
        Public Overridable Property fldFlagSet1() As Int16
            Get
                Return pvFlagSet1
            End Get
            Set(ByVal Value As Int16)
                pvFlagSet1 = Value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldDummy198() As String
            Get
                Return pvDummy198
            End Get
            Set(ByVal Value As String)
                pvDummy198 = Value
                NotifyPropertyChanged("fldDummy198")
            End Set
        End Property

#End Region

#Region " Clear "

        ''' <summary>
        ''' Resets every field through its setter, so each one raises a change notification. Strings
        ''' become empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()

            ' Assignments run in declaration order, so listeners receive 25 notifications, one per
            ' field, starting with fldId.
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
            ' Date.MinValue stands for no validation date.
            fldVatLastValidate = Date.MinValue
            fldLegalForm = String.Empty
            fldIban = String.Empty
            fldBicSwift = String.Empty
            fldDomiciliationNr = String.Empty
            ' Zero is also the value FillType always gives, so a cleared record and one loaded
            ' from the structure agree on the flags.
            fldFlagSet1 = 0
            fldDummy198 = String.Empty
        End Sub

#End Region

#Region " Shallow- and Deep cloning "

        ''' <summary>
        ''' The cast throws InvalidCastException unless this instance is a TRELCompaExt. All fields
        ''' are strings or values, so sharing them between the two copies leaves each copy
        ''' independent.
        ''' </summary>
        Public Overridable Function [ShallowClone]() As TRELCompaExt
            ' MemberwiseClone copies every field of the runtime type, including those declared in
            ' GLBTypeBase, and it runs no setter, so no notification is raised. Any reference held
            ' in a base class field ends up shared by both copies.
            Return CType(Me.MemberwiseClone, TRELCompaExt)
        End Function

        ''' <summary>
        ''' Always builds a TRELCompaExt, so fields added by a further subclass are not copied. Each
        ''' assignment goes through a setter and raises a change notification on the new instance.
        ''' </summary>
        Public Overridable Function [DeepClone]() As TRELCompaExt
            ' The TRELCompaExt constructor runs first, and then all 25 fields are overwritten. A
            ' field not assigned below keeps whatever that constructor set.
            Dim lNew As New TRELCompaExt

            ' Values are read through the getters on Me, so if a subclass overrides a property,
            ' the clone receives the overridden value.
            lNew.fldId = fldId
            lNew.fldStateCd = fldStateCd
            lNew.fldLanguageCd = fldLanguageCd
            lNew.fldOwnInd = fldOwnInd
            lNew.fldName = fldName
            lNew.fldDescription = fldDescription
            lNew.fldComment = fldComment
            lNew.fldCountryIsoCd = fldCountryIsoCd
            lNew.fldState = fldState
            lNew.fldPostalCode = fldPostalCode
            lNew.fldCityName = fldCityName
            lNew.fldPostBox = fldPostBox
            lNew.fldAddressLine1 = fldAddressLine1
            lNew.fldAddressLine2 = fldAddressLine2
            lNew.fldAddressLine3 = fldAddressLine3
            lNew.fldRELUid = fldRELUid
            lNew.fldVatCountryCd = fldVatCountryCd
            lNew.fldVatNr = fldVatNr
            lNew.fldVatLastValidate = fldVatLastValidate
            lNew.fldLegalForm = fldLegalForm
            lNew.fldIban = fldIban
            lNew.fldBicSwift = fldBicSwift
            lNew.fldDomiciliationNr = fldDomiciliationNr
            lNew.fldFlagSet1 = fldFlagSet1
            lNew.fldDummy198 = fldDummy198

            Return lNew
        End Function
#End Region

#Region " Serialize / Deserialize "

        ''' <summary>
        ''' A string field that is Nothing is written as empty. A field that contains "|@|" would
        ''' split in two when read back and shift every later field by one index.
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Each part is appended together with a separator, which gives 25 parts and 25
            ' separators before the trim at the end.
            Dim lString As String = String.Empty

            ' For example, fldId 42 contributes "42|@|" as the first part.
            lString = lString & fldId.ToString & "|@|"
            lString = lString & fldStateCd & "|@|"
            lString = lString & fldLanguageCd & "|@|"
            lString = lString & fldOwnInd & "|@|"
            lString = lString & fldName & "|@|"
            lString = lString & fldDescription & "|@|"
            lString = lString & fldComment & "|@|"
            lString = lString & fldCountryIsoCd & "|@|"
            lString = lString & fldState & "|@|"
            lString = lString & fldPostalCode & "|@|"
            lString = lString & fldCityName & "|@|"
            lString = lString & fldPostBox & "|@|"
            lString = lString & fldAddressLine1 & "|@|"
            lString = lString & fldAddressLine2 & "|@|"
            lString = lString & fldAddressLine3 & "|@|"
            lString = lString & fldRELUid & "|@|"
            lString = lString & fldVatCountryCd & "|@|"
            ' Values are written as raw text with no escaping, so any characters in a field,
            ' including line breaks, go into the output unchanged.
            lString = lString & fldVatNr & "|@|"
            ' Written in the current culture's date format, so Deserialize must run under the same
            ' culture to read it back.
            lString = lString & fldVatLastValidate.ToString & "|@|"
            lString = lString & fldLegalForm & "|@|"
            lString = lString & fldIban & "|@|"
            lString = lString & fldBicSwift & "|@|"
            lString = lString & fldDomiciliationNr & "|@|"
            ' Int16.ToString writes plain digits. For example, flags 5 give "5", which Deserialize
            ' converts back to 5.
            lString = lString & fldFlagSet1.ToString & "|@|"
            lString = lString & fldDummy198 & "|@|"

            ' Drops the trailing "|@|". Example: fields "7", "A" give "7|@|A|@|", trimmed to
            ' "7|@|A".
            lString = lString.Remove(lString.Length - 3)
            ' A cleared record gives "0", seventeen empty parts, the Date.MinValue text, four
            ' empty parts, "0" and a final empty part. The final empty fldDummy198 leaves the
            ' string ending in "0|@|" after the trim, and Split still yields that trailing empty
            ' part, so the count stays at 25.
            Return lString
        End Function

        ''' <summary>
        ''' Needs at least 25 parts, else IndexOutOfRangeException; parts after the 25th are
        ''' ignored. Fills this instance in place and returns it, so the cast throws unless it is a
        ''' TRELCompaExt.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TRELCompaExt

            ' The Visual Basic Split function matches the whole three-character delimiter, not
            ' each character. A lone "|" or "@" inside a value therefore stays part of that value.
            Dim lStringCollection() As String = Split(pString, "|@|")

            ' Implicit conversion from text; throws InvalidCastException when the part is not a
            ' whole number in Int64 range.
            fldId = lStringCollection(0)
            ' String parts are assigned directly, so an empty part becomes an empty string. The
            ' fields are set one at a time, so if a later conversion throws, the earlier fields
            ' already hold new values and their notifications have already fired.
            fldStateCd = lStringCollection(1)
            fldLanguageCd = lStringCollection(2)
            fldOwnInd = lStringCollection(3)
            fldName = lStringCollection(4)
            fldDescription = lStringCollection(5)
            fldComment = lStringCollection(6)
            fldCountryIsoCd = lStringCollection(7)
            fldState = lStringCollection(8)
            fldPostalCode = lStringCollection(9)
            fldCityName = lStringCollection(10)
            fldPostBox = lStringCollection(11)
            fldAddressLine1 = lStringCollection(12)
            fldAddressLine2 = lStringCollection(13)
            fldAddressLine3 = lStringCollection(14)
            fldRELUid = lStringCollection(15)
            fldVatCountryCd = lStringCollection(16)
            ' Part 18 is the date. Every earlier part is a string except part 0, so only fldId can
            ' fail before this point.
            fldVatNr = lStringCollection(17)
            ' Parsed with the current culture, matching how Serialize wrote it.
            fldVatLastValidate = lStringCollection(18)
            fldLegalForm = lStringCollection(19)
            fldIban = lStringCollection(20)
            fldBicSwift = lStringCollection(21)
            fldDomiciliationNr = lStringCollection(22)
            ' The text must be a whole number from -32768 to 32767, else the conversion throws.
            fldFlagSet1 = lStringCollection(23)
            ' The last part read. An input that ends right after the 24th separator still fills
            ' this field, with an empty string.
            fldDummy198 = lStringCollection(24)


            ' The method returns this same instance, not a copy, so the caller's reference and the
            ' result are one object.
            Return CType(Me, TRELCompaExt)

        End Function
#End Region

#Region " FillStruct / FillType "

        ''' <summary>
        ''' Copies into the transfer structure. fldFlagSet1 is not carried, and fldDummy198 goes to
        ''' the structure's fldDummy200.
        ''' </summary>
        Public Function FillStruct() As TRELCOMPAStruct

            Dim lTRELCOMPAStruct As New TRELCOMPAStruct

            ' The 23 members that the record and the structure share are copied under the same
            ' names, in declaration order.
            lTRELCOMPAStruct.fldId = fldId
            lTRELCOMPAStruct.fldStateCd = fldStateCd
            lTRELCOMPAStruct.fldLanguageCd = fldLanguageCd
            lTRELCOMPAStruct.fldOwnInd = fldOwnInd
            lTRELCOMPAStruct.fldName = fldName
            lTRELCOMPAStruct.fldDescription = fldDescription
            lTRELCOMPAStruct.fldComment = fldComment
            lTRELCOMPAStruct.fldCountryIsoCd = fldCountryIsoCd
            lTRELCOMPAStruct.fldState = fldState
            lTRELCOMPAStruct.fldPostalCode = fldPostalCode
            lTRELCOMPAStruct.fldCityName = fldCityName
            lTRELCOMPAStruct.fldPostBox = fldPostBox
            lTRELCOMPAStruct.fldAddressLine1 = fldAddressLine1
            lTRELCOMPAStruct.fldAddressLine2 = fldAddressLine2
            lTRELCOMPAStruct.fldAddressLine3 = fldAddressLine3
            lTRELCOMPAStruct.fldRELUid = fldRELUid
            lTRELCOMPAStruct.fldVatCountryCd = fldVatCountryCd
            lTRELCOMPAStruct.fldVatNr = fldVatNr
            ' The date is copied between members, not through text, so no culture applies here,
            ' unlike in Serialize and Deserialize.
            lTRELCOMPAStruct.fldVatLastValidate = fldVatLastValidate
            lTRELCOMPAStruct.fldLegalForm = fldLegalForm
            lTRELCOMPAStruct.fldIban = fldIban
            lTRELCOMPAStruct.fldBicSwift = fldBicSwift
            lTRELCOMPAStruct.fldDomiciliationNr = fldDomiciliationNr
            lTRELCOMPAStruct.fldDummy200 = fldDummy198

            ' The result holds every field except the flags. Feeding it to FillType restores all
            ' other fields, with fldDummy200 going back into fldDummy198.
            Return lTRELCOMPAStruct
        End Function

        ''' <summary>
        ''' Loads every field from the transfer structure, the reverse of FillStruct. Each of the 25
        ''' setters runs, so listeners are notified even for fields whose values did not change.
        ''' </summary>
        Public Sub FillType(ByVal pTRELCOMPAStruct As TRELCOMPAStruct)
            fldId = pTRELCOMPAStruct.fldId
            fldStateCd = pTRELCOMPAStruct.fldStateCd
            fldLanguageCd = pTRELCOMPAStruct.fldLanguageCd
            fldOwnInd = pTRELCOMPAStruct.fldOwnInd
            fldName = pTRELCOMPAStruct.fldName
            fldDescription = pTRELCOMPAStruct.fldDescription
            fldComment = pTRELCOMPAStruct.fldComment
            fldCountryIsoCd = pTRELCOMPAStruct.fldCountryIsoCd
            fldState = pTRELCOMPAStruct.fldState
            fldPostalCode = pTRELCOMPAStruct.fldPostalCode
            fldCityName = pTRELCOMPAStruct.fldCityName
            fldPostBox = pTRELCOMPAStruct.fldPostBox
            fldAddressLine1 = pTRELCOMPAStruct.fldAddressLine1
            fldAddressLine2 = pTRELCOMPAStruct.fldAddressLine2
            fldAddressLine3 = pTRELCOMPAStruct.fldAddressLine3
            fldRELUid = pTRELCOMPAStruct.fldRELUid
            fldVatCountryCd = pTRELCOMPAStruct.fldVatCountryCd
            fldVatNr = pTRELCOMPAStruct.fldVatNr
            fldVatLastValidate = pTRELCOMPAStruct.fldVatLastValidate
            fldLegalForm = pTRELCOMPAStruct.fldLegalForm
            fldIban = pTRELCOMPAStruct.fldIban
            fldBicSwift = pTRELCOMPAStruct.fldBicSwift
            fldDomiciliationNr = pTRELCOMPAStruct.fldDomiciliationNr
            ' The structure holds no flag set, so loading from it always zeroes the flags; a
            ' FillStruct then FillType round trip loses them.
            fldFlagSet1 = 0
            ' The structure's fldDummy200 maps back into fldDummy198, mirroring the last
            ' assignment in FillStruct.
            fldDummy198 = pTRELCOMPAStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' Late-bound like FillTypeThrift: the target must expose settable members with these exact
        ''' names, and each value is converted to the target member's type on assignment. Unlike
        ''' FillStruct, this method writes the flags and uses the name fldDummy198.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELCOMPAStruct As Object)

            pTRELCOMPAStruct.fldId = fldId
            pTRELCOMPAStruct.fldStateCd = fldStateCd
            pTRELCOMPAStruct.fldLanguageCd = fldLanguageCd
            pTRELCOMPAStruct.fldOwnInd = fldOwnInd
            pTRELCOMPAStruct.fldName = fldName
            pTRELCOMPAStruct.fldDescription = fldDescription
            pTRELCOMPAStruct.fldComment = fldComment
            pTRELCOMPAStruct.fldCountryIsoCd = fldCountryIsoCd
            pTRELCOMPAStruct.fldState = fldState
            pTRELCOMPAStruct.fldPostalCode = fldPostalCode
            pTRELCOMPAStruct.fldCityName = fldCityName
            pTRELCOMPAStruct.fldPostBox = fldPostBox
            pTRELCOMPAStruct.fldAddressLine1 = fldAddressLine1
            pTRELCOMPAStruct.fldAddressLine2 = fldAddressLine2
            pTRELCOMPAStruct.fldAddressLine3 = fldAddressLine3
            pTRELCOMPAStruct.fldRELUid = fldRELUid
            pTRELCOMPAStruct.fldVatCountryCd = fldVatCountryCd
            pTRELCOMPAStruct.fldVatNr = fldVatNr
            ' The target receives the DateTime value, and the late-bound assignment converts it to
            ' whatever type the target member declares.
            pTRELCOMPAStruct.fldVatLastValidate = fldVatLastValidate
            pTRELCOMPAStruct.fldLegalForm = fldLegalForm
            pTRELCOMPAStruct.fldIban = fldIban
            pTRELCOMPAStruct.fldBicSwift = fldBicSwift
            pTRELCOMPAStruct.fldDomiciliationNr = fldDomiciliationNr
            ' Only the thrift path and the text form carry the flags out of this record.
            pTRELCOMPAStruct.fldFlagSet1 = fldFlagSet1
            pTRELCOMPAStruct.fldDummy198 = fldDummy198
        End Sub

        ''' <summary>
        ''' Late-bound, which requires Option Strict Off. The argument must expose members with
        ''' these exact names, else MissingMemberException at run time. Each value is converted to
        ''' the property's type on assignment.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTRELCOMPAStruct As Object)

            ' When a source member returns Nothing, the conversion gives the property's default: 0
            ' for numbers and Date.MinValue for the date. String properties stay Nothing, unlike
            ' after Deserialize or Clear.
            fldId = pTRELCOMPAStruct.fldId
            fldStateCd = pTRELCOMPAStruct.fldStateCd
            fldLanguageCd = pTRELCOMPAStruct.fldLanguageCd
            fldOwnInd = pTRELCOMPAStruct.fldOwnInd
            fldName = pTRELCOMPAStruct.fldName
            fldDescription = pTRELCOMPAStruct.fldDescription
            fldComment = pTRELCOMPAStruct.fldComment
            fldCountryIsoCd = pTRELCOMPAStruct.fldCountryIsoCd
            fldState = pTRELCOMPAStruct.fldState
            fldPostalCode = pTRELCOMPAStruct.fldPostalCode
            fldCityName = pTRELCOMPAStruct.fldCityName
            fldPostBox = pTRELCOMPAStruct.fldPostBox
            fldAddressLine1 = pTRELCOMPAStruct.fldAddressLine1
            fldAddressLine2 = pTRELCOMPAStruct.fldAddressLine2
            fldAddressLine3 = pTRELCOMPAStruct.fldAddressLine3
            fldRELUid = pTRELCOMPAStruct.fldRELUid
            fldVatCountryCd = pTRELCOMPAStruct.fldVatCountryCd
            fldVatNr = pTRELCOMPAStruct.fldVatNr
            ' A source value that cannot convert to a date throws an InvalidCastException, and the
            ' fields assigned before this one keep their new values.
            fldVatLastValidate = pTRELCOMPAStruct.fldVatLastValidate
            fldLegalForm = pTRELCOMPAStruct.fldLegalForm
            fldIban = pTRELCOMPAStruct.fldIban
            fldBicSwift = pTRELCOMPAStruct.fldBicSwift
            fldDomiciliationNr = pTRELCOMPAStruct.fldDomiciliationNr
            ' A source value outside -32768 to 32767 throws an OverflowException during the
            ' conversion, so fldDummy198 below is never assigned.
            fldFlagSet1 = pTRELCOMPAStruct.fldFlagSet1
            fldDummy198 = pTRELCOMPAStruct.fldDummy198

        End Sub

#End Region

    End Class

End Namespace
