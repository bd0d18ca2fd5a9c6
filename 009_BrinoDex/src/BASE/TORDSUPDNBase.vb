' Holds one record of fourteen fields as change-notifying properties, and turns it into a single
' line of text and back. Each setter stores its value in the matching private field and then calls
' the inherited NotifyPropertyChanged with the property's name. Clear, DeepClone and Deserialize
' all write through these setters, so they raise one notification per field. Serialize and
' Deserialize share a positional format joined by "|@|". ShallowClone and Deserialize cast this
' instance to EXT.TORDSUPDNExt, so they work only when the object really is of that type.
Namespace BASE

    ''' <summary>
    ''' The Serializable attribute is for the .NET serialization formatters and has no link to the
    ''' "|@|" text that Serialize builds.
    ''' </summary>
    <Serializable()> Public Class TORDSUPDNBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' Only the fld properties below read or write these backing fields, so every change made
        ''' through this class passes through NotifyPropertyChanged.
        ''' </summary>
        Private pvBrand As String
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvType As String
        Private pvInfo_1 As String
        Private pvInfo_2 As String
        Private pvInfo_3 As String
        Private pvInfo_4 As String
        Private pvInfo_5 As String
        Private pvFormat As String
        Private pvFormatType As Short
        Private pvFlagset1 As Integer
        Private pvDummy16 As String

        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                ' The value is stored before the notification is raised, so a handler that reads
                ' fldBrand sees the new value. There is no equality check, so setting the same
                ' value again still notifies. Every other setter in the class follows the same
                ' order.
                MyBase.NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal value As String)
                pvPointerTable = value
                MyBase.NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                MyBase.NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerId() As Long
            Get
                Return pvPointerId
            End Get
            Set(ByVal value As Long)
                pvPointerId = value
                MyBase.NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Overridable Property fldType() As String
            Get
                Return pvType
            End Get
            Set(ByVal value As String)
                pvType = value
                MyBase.NotifyPropertyChanged("fldType")
            End Set
        End Property

        Public Overridable Property fldInfo_1() As String
            Get
                Return pvInfo_1
            End Get
            Set(ByVal value As String)
                pvInfo_1 = value
                MyBase.NotifyPropertyChanged("fldInfo_1")
            End Set
        End Property

        Public Overridable Property fldInfo_2() As String
            Get
                Return pvInfo_2
            End Get
            Set(ByVal value As String)
                pvInfo_2 = value
                MyBase.NotifyPropertyChanged("fldInfo_2")
            End Set
        End Property

        Public Overridable Property fldInfo_3() As String
            Get
                Return pvInfo_3
            End Get
            Set(ByVal value As String)
                pvInfo_3 = value
                MyBase.NotifyPropertyChanged("fldInfo_3")
            End Set
        End Property

        Public Overridable Property fldInfo_4() As String
            Get
                Return pvInfo_4
            End Get
            Set(ByVal value As String)
                pvInfo_4 = value
                MyBase.NotifyPropertyChanged("fldInfo_4")
            End Set
        End Property

        Public Overridable Property fldInfo_5() As String
            Get
                Return pvInfo_5
            End Get
            Set(ByVal value As String)
                pvInfo_5 = value
                MyBase.NotifyPropertyChanged("fldInfo_5")
            End Set
        End Property

        Public Overridable Property fldFormat() As String
            Get
                Return pvFormat
            End Get
            Set(ByVal value As String)
                pvFormat = value
                MyBase.NotifyPropertyChanged("fldFormat")
            End Set
        End Property

        Public Overridable Property fldFormatType() As Short
            Get
                Return pvFormatType
            End Get
            Set(ByVal value As Short)
                pvFormatType = value
                MyBase.NotifyPropertyChanged("fldFormatType")
            End Set
        End Property

        Public Overridable Property fldFlagset1() As Integer
            Get
                Return pvFlagset1
            End Get
            Set(ByVal value As Integer)
                pvFlagset1 = value
                MyBase.NotifyPropertyChanged("fldFlagset1")
            End Set
        End Property

        Public Overridable Property fldDummy16() As String
            Get
                Return pvDummy16
            End Get
            Set(ByVal value As String)
                pvDummy16 = value
                MyBase.NotifyPropertyChanged("fldDummy16")
            End Set
        End Property

        ''' <summary>
        ''' Strings become String.Empty, not Nothing.
        ''' </summary>
        Public Overrides Sub Clear()

            ' String fields become empty and the three numeric fields become 0. After Clear,
            ' Serialize returns thirteen "|@|" separators with "0" in the PointerId, FormatType
            ' and Flagset1 slots and nothing in the others.
            fldBrand = String.Empty
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldType = String.Empty
            fldInfo_1 = String.Empty
            fldInfo_2 = String.Empty
            fldInfo_3 = String.Empty
            fldInfo_4 = String.Empty
            fldInfo_5 = String.Empty
            fldFormat = String.Empty
            fldFormatType = 0
            fldFlagset1 = 0
            fldDummy16 = String.Empty

        End Sub

        Public Overridable Function ShallowClone() As EXT.TORDSUPDNExt

            ' MemberwiseClone copies each field value without calling the setters, so the copy
            ' raises no notifications. Its string fields share references with this instance, but
            ' .NET strings are immutable, so setting a field on one object does not change the
            ' other. DirectCast throws InvalidCastException unless this instance is a TORDSUPDNExt
            ' or derives from it.
            Return DirectCast(MyBase.MemberwiseClone(), EXT.TORDSUPDNExt)

        End Function

        Public Overridable Function DeepClone() As EXT.TORDSUPDNExt

            ' A new TORDSUPDNExt is created whatever this instance's own runtime type is. Each
            ' assignment goes through a setter, so the clone raises one notification per field.
            ' Any field added to the class must also be copied here, or the clone will keep that
            ' field's default value.
            Dim clonedItem As New EXT.TORDSUPDNExt
            With clonedItem
                .fldBrand = fldBrand
                .fldPointerTable = fldPointerTable
                .fldPointerCd = fldPointerCd
                .fldPointerId = fldPointerId
                .fldType = fldType
                .fldInfo_1 = fldInfo_1
                .fldInfo_2 = fldInfo_2
                .fldInfo_3 = fldInfo_3
                .fldInfo_4 = fldInfo_4
                .fldInfo_5 = fldInfo_5
                .fldFormat = fldFormat
                .fldFormatType = fldFormatType
                .fldFlagset1 = fldFlagset1
                .fldDummy16 = fldDummy16
            End With
            Return clonedItem

        End Function

        ''' <summary>
        ''' A string field that is Nothing is written as empty text. The field order here is the
        ''' text format and must match Deserialize index for index.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim itemAsString As String = String.Empty
            ' Each field is followed by "|@|". For example, Brand "B", PointerId 7, FormatType 0,
            ' Flagset1 0 and every other string empty gives "B|@||@||@|7|@|" followed by seven
            ' "|@|", then "0|@|0|@|" and a final "|@|".
            itemAsString = itemAsString & fldBrand & "|@|"
            itemAsString = itemAsString & fldPointerTable & "|@|"
            itemAsString = itemAsString & fldPointerCd & "|@|"
            ' Long.ToString writes the id as digits, which CLng in Deserialize reads back at index
            ' 3.
            itemAsString = itemAsString & fldPointerId.ToString & "|@|"
            itemAsString = itemAsString & fldType & "|@|"
            itemAsString = itemAsString & fldInfo_1 & "|@|"
            itemAsString = itemAsString & fldInfo_2 & "|@|"
            itemAsString = itemAsString & fldInfo_3 & "|@|"
            itemAsString = itemAsString & fldInfo_4 & "|@|"
            itemAsString = itemAsString & fldInfo_5 & "|@|"
            itemAsString = itemAsString & fldFormat & "|@|"
            itemAsString = itemAsString & fldFormatType.ToString & "|@|"
            itemAsString = itemAsString & fldFlagset1.ToString & "|@|"
            itemAsString = itemAsString & fldDummy16 & "|@|"
            ' Removes the final three characters, which are the separator added after fldDummy16.
            ' Fourteen separators are always appended, so the string is never shorter than three
            ' characters when Remove runs.
            itemAsString = itemAsString.Remove(itemAsString.Length - 3)

            Return itemAsString

        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDSUPDNExt

            Dim parts() As String
            ' Split returns one part more than the number of separators, so a line from Serialize
            ' gives exactly parts(0) to parts(13). With fewer parts, the first missing index
            ' throws IndexOutOfRangeException, and the properties already assigned keep their new
            ' values. Parts beyond index 13 are ignored.
            parts = Split(pString, "|@|")
            fldBrand = parts(0)
            fldPointerTable = parts(1)
            fldPointerCd = parts(2)
            ' CLng turns "7" into 7. An empty or non-numeric part throws InvalidCastException
            ' here, so a PointerId slot must not be left empty.
            fldPointerId = CLng(parts(3))
            fldType = parts(4)
            fldInfo_1 = parts(5)
            fldInfo_2 = parts(6)
            fldInfo_3 = parts(7)
            fldInfo_4 = parts(8)
            fldInfo_5 = parts(9)
            fldFormat = parts(10)
            ' CShort throws OverflowException for text outside the Short range, such as "40000".
            fldFormatType = CShort(parts(11))
            fldFlagset1 = CInt(parts(12))
            fldDummy16 = parts(13)

            ' Returns this same instance after filling it, not a copy, so the caller's object is
            ' changed. CType throws InvalidCastException unless the instance is a TORDSUPDNExt or
            ' derived from it.
            Return CType(CObj(Me), EXT.TORDSUPDNExt)

        End Function

    End Class

End Namespace
