' Holds one record of six fields (fldBrand, four Long ids and fldDummy_50) and moves it between
' several forms. The forms are property setters that report each change by name, a text form with
' fields joined by "|@|", a STRUCT type, and late-bound objects read and written by member name.
' Two list classes, one plain and one observable, hold EXT.TINVBBXDVExt items, clone them, and
' turn them into one text in which the record texts are joined by "|#|". The list text nests
' record text inside it, so the two separators must stay different.
Namespace BASE
    <Serializable()>
    Public Class TINVBBXDVBase
        Inherits WellaVan.GLBTypeBase

        'Dim var
        Private pvBrand As String
        Private pvINVPRGRP_ID As Long
        Private pvCategoryId As Long
        Private pvCustomerId As Long
        Private pvBlackboxId As Long
        Private pvDummy_50 As String

        'Property
        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal Value As String)
                pvBrand = Value
                ' There is no equality check, so every assignment calls NotifyPropertyChanged,
                ' even one that stores the same value. The name is a plain string that nothing
                ' checks against the property, so renaming the property means changing this
                ' literal too.
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property
        Public Overridable Property fldINVPRGRP_ID() As Long
            Get
                Return pvINVPRGRP_ID
            End Get
            Set(ByVal Value As Long)
                pvINVPRGRP_ID = Value
                NotifyPropertyChanged("fldINVPRGRP_ID")
            End Set
        End Property
        Public Overridable Property fldCategoryId() As Long
            Get
                Return pvCategoryId
            End Get
            Set(ByVal Value As Long)
                pvCategoryId = Value
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property
        Public Overridable Property fldCustomerId() As Long
            Get
                Return pvCustomerId
            End Get
            Set(ByVal Value As Long)
                pvCustomerId = Value
                NotifyPropertyChanged("fldCustomerId")
            End Set
        End Property
        Public Overridable Property fldBlackboxId() As Long
            Get
                Return pvBlackboxId
            End Get
            Set(ByVal Value As Long)
                pvBlackboxId = Value
                NotifyPropertyChanged("fldBlackboxId")
            End Set
        End Property
        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(ByVal Value As String)
                pvDummy_50 = Value
                NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property
        ''' <summary>
        ''' Resets through the setters, so each field raises its own notification. Strings become
        ''' empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldBrand = String.Empty
            fldINVPRGRP_ID = 0
            fldCategoryId = 0
            fldCustomerId = 0
            fldBlackboxId = 0
            fldDummy_50 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies the fields into a new object of this instance's runtime type.
        ''' DirectCast then needs that type to be EXT.TINVBBXDVExt or one derived from it, or it
        ''' throws InvalidCastException. No setter runs, so the copy raises no change notifications.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TINVBBXDVExt
            Return DirectCast(Me.MemberwiseClone(), EXT.TINVBBXDVExt)
        End Function
        ''' <summary>
        ''' Builds a fresh EXT.TINVBBXDVExt and fills it through its setters, so it raises one
        ''' notification per field. The result is always of exactly that type, even when this
        ''' instance is of a subclass.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TINVBBXDVExt
            Dim mydata As New EXT.TINVBBXDVExt()

            'Load Data
            mydata.fldBrand = fldBrand

            mydata.fldINVPRGRP_ID = fldINVPRGRP_ID

            mydata.fldCategoryId = fldCategoryId

            mydata.fldCustomerId = fldCustomerId

            mydata.fldBlackboxId = fldBlackboxId

            mydata.fldDummy_50 = fldDummy_50

            Return mydata
        End Function

        ''' <summary>
        ''' Field order here is the text format, and Deserialize reads the same positions, so both
        ''' must change together. A string field holding Nothing is written as empty text. No value
        ''' may contain "|@|" or "|#|", or the fields shift on the way back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Worked example: with fldBrand "A", ids 1, 2, 3 and 4, and an empty fldDummy_50, the
            ' text is first "A|@|1|@|2|@|3|@|4|@||@|". After the cut it is "A|@|1|@|2|@|3|@|4|@|",
            ' where the trailing separator stands for the empty last field.
            Serialize = String.Empty

            'Load Data
            Serialize &= fldBrand & "|@|"

            Serialize &= fldINVPRGRP_ID.ToString() & "|@|"

            Serialize &= fldCategoryId.ToString() & "|@|"

            Serialize &= fldCustomerId.ToString() & "|@|"

            Serialize &= fldBlackboxId.ToString() & "|@|"

            Serialize &= fldDummy_50 & "|@|"

            ' This cut needs no length check, unlike the list Serialize: six separators were just
            ' appended, so the text always has at least 18 characters.
            Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVBBXDVExt
            ' Fills this instance rather than a new one. Each index of the Split result is read as
            ' the field that Serialize wrote at that position. Text with fewer than six parts
            ' throws IndexOutOfRangeException, and any parts after the sixth are ignored.
            Dim myarray As String() = Split(pString, "|@|")

            'Load Data
            fldBrand = myarray(0)

            ' CLng throws on any part that is not a number, an empty part included. Fields are set
            ' in order, so a failure here leaves fldBrand already overwritten while the later
            ' fields keep their old values.
            fldINVPRGRP_ID = CLng(myarray(1))

            fldCategoryId = CLng(myarray(2))

            fldCustomerId = CLng(myarray(3))

            fldBlackboxId = CLng(myarray(4))

            fldDummy_50 = myarray(5)

            ' Returning Me as EXT.TINVBBXDVExt needs this instance to be of that type at run time.
            Return Me
        End Function

        'Fill Structure Object
        Public Function FillStruct() As STRUCT.TINVBBXDVStruct
            ' Copies each field into a new STRUCT.TINVBBXDVStruct member of the same name;
            ' FillType does the reverse.
            Dim o As New STRUCT.TINVBBXDVStruct
            With o

                'Load Data
                .fldBrand = fldBrand

                .fldINVPRGRP_ID = fldINVPRGRP_ID

                .fldCategoryId = fldCategoryId

                .fldCustomerId = fldCustomerId

                .fldBlackboxId = fldBlackboxId

                .fldDummy_50 = fldDummy_50

            End With
            Return o
        End Function

        'Fill Type
        Public Sub FillType(ByVal pTINVBBXDVStruct As STRUCT.TINVBBXDVStruct)
            ' Each struct value goes through this object's setters, so all six notifications fire
            ' even where the values match.
            With pTINVBBXDVStruct

                'Load Data
                fldBrand = .fldBrand

                fldINVPRGRP_ID = .fldINVPRGRP_ID

                fldCategoryId = .fldCategoryId

                fldCustomerId = .fldCustomerId

                fldBlackboxId = .fldBlackboxId

                fldDummy_50 = .fldDummy_50

            End With
        End Sub

        'Fill Structure Object Thrift
        Public Sub FillStructThrift(ByRef pTINVBBXDVStruct As Object)

            'Load Data
            pTINVBBXDVStruct.fldBrand = fldBrand

            ' The parameter is typed Object, so these assignments are late bound: each member is
            ' found by name at run time rather than by the compiler. A target without writable
            ' members of these six names makes the call throw, after the earlier assignments have
            ' already been made.
            pTINVBBXDVStruct.fldINVPRGRP_ID = fldINVPRGRP_ID

            pTINVBBXDVStruct.fldCategoryId = fldCategoryId

            pTINVBBXDVStruct.fldCustomerId = fldCustomerId

            pTINVBBXDVStruct.fldBlackboxId = fldBlackboxId

            pTINVBBXDVStruct.fldDummy_50 = fldDummy_50

        End Sub

        'Fill Type Thrift
        Public Sub FillTypeThrift(ByVal pTINVBBXDVStruct As Object)
            'Load Data
            fldBrand = pTINVBBXDVStruct.fldBrand

            ' Late bound, as in FillStructThrift: each value is read by member name and converted
            ' to this field's type when assigned. A missing member or an unconvertible value
            ' throws partway through, leaving the earlier fields already set.
            fldINVPRGRP_ID = pTINVBBXDVStruct.fldINVPRGRP_ID

            fldCategoryId = pTINVBBXDVStruct.fldCategoryId

            fldCustomerId = pTINVBBXDVStruct.fldCustomerId

            fldBlackboxId = pTINVBBXDVStruct.fldBlackboxId

            fldDummy_50 = pTINVBBXDVStruct.fldDummy_50

        End Sub

    End Class

    ''' <summary>
    ''' A plain list of EXT.TINVBBXDVExt records that clones them and joins their text;
    ''' TINVBBXDVCollObsBase repeats the same logic.
    ''' </summary>
    <Serializable()>
    Public Class TINVBBXDVCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TINVBBXDVExt)

        ''' <summary>
        ''' The clone is a new list holding the same items, so an Add on one does not show in the
        ''' other.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVBBXDVExt)
            Dim mydata As New EXT.TINVBBXDVCollExt()
            For Each rec As EXT.TINVBBXDVExt In Me
                mydata.Add(rec)
            Next
            Return mydata
        End Function
        ''' <summary>
        ''' Each item is copied with its own DeepClone, so editing a record in one list never
        ''' changes the other. An item that is Nothing makes rec.DeepClone throw
        ''' NullReferenceException.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVBBXDVExt)
            Dim mydata As New EXT.TINVBBXDVCollExt()
            Dim myrecord As EXT.TINVBBXDVExt

            For Each rec As EXT.TINVBBXDVExt In Me

                myrecord = New EXT.TINVBBXDVExt()
                myrecord = rec.DeepClone()

                mydata.Add(myrecord)
            Next

            Return mydata
        End Function
        Public Function Serialize() As String
            Serialize = String.Empty
            Dim buffer As String = String.Empty

            For Each rec As EXT.TINVBBXDVExt In Me
                buffer = rec.Serialize()
                ' For example, records whose texts are "a" and "b" give "a|#|b|#|", and the cut
                ' below turns it into "a|#|b".
                Serialize &= buffer & "|#|"
            Next

            ' An empty list leaves an empty string, and the Length check stops Remove from being
            ' called with a negative start, which would throw.
            If Serialize.Length > 3 Then Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        ''' <summary>
        ''' Appends to any items already present. An empty input, the text of an empty collection,
        ''' adds no items.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TINVBBXDVCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim myarray As String() = Split(pString, "|#|")

            Dim buffer As EXT.TINVBBXDVExt
            ' A part that fails to parse throws out of the loop, and the records added before it
            ' stay in the list.
            For Each pstr As String In myarray
                buffer = New EXT.TINVBBXDVExt()
                buffer.Deserialize(pstr)
                Add(buffer)
            Next

            Return Me
        End Function
    End Class
    ''' <summary>
    ''' Same logic as TINVBBXDVCollBase, but over an ObservableCollection, so each Add also raises
    ''' CollectionChanged.
    ''' </summary>
    <Serializable()>
    Public Class TINVBBXDVCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TINVBBXDVExt)

        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TINVBBXDVExt)
            Dim mydata As New EXT.TINVBBXDVCollObsExt()
            For Each rec As EXT.TINVBBXDVExt In Me
                mydata.Add(rec)
            Next
            Return mydata
        End Function
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TINVBBXDVExt)
            Dim mydata As New EXT.TINVBBXDVCollObsExt()
            Dim myrecord As EXT.TINVBBXDVExt

            For Each rec As EXT.TINVBBXDVExt In Me

                myrecord = New EXT.TINVBBXDVExt()
                myrecord = rec.DeepClone()

                mydata.Add(myrecord)
            Next

            Return mydata
        End Function
        Public Function Serialize() As String
            Serialize = String.Empty
            Dim buffer As String = String.Empty

            For Each rec As EXT.TINVBBXDVExt In Me
                buffer = rec.Serialize()
                Serialize &= buffer & "|#|"
            Next

            If Serialize.Length > 3 Then Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        Public Function Deserialize(ByVal pString As String) As EXT.TINVBBXDVCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim myarray As String() = Split(pString, "|#|")

            Dim buffer As EXT.TINVBBXDVExt
            For Each pstr As String In myarray
                buffer = New EXT.TINVBBXDVExt()
                buffer.Deserialize(pstr)
                ' Records are added one at a time, so listeners get one CollectionChanged event
                ' for each parsed record.
                Add(buffer)
            Next

            Return Me
        End Function
    End Class

End Namespace
