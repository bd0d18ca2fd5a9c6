' Defines base classes for two record types and for lists of records, each able to copy itself,
' turn itself into delimited text and back, and trade values with a matching structure. The record
' classes keep their values in private fields behind properties whose setters call
' NotifyPropertyChanged. A record serializes as its field texts joined by "|@|". A list joins its
' records' texts with "|#|", and on reading it splits on that marker and passes each piece to a
' new record's Deserialize. Several methods return Me cast to an EXT type, so those casts succeed
' only when the object really is that EXT subclass.
Namespace BASE
    ''' <summary>
    ''' Observable list of TORDSUPGRExt entries. Every Add raises CollectionChanged once per entry,
    ''' including the adds made while reading text.
    ''' </summary>
    <Serializable> Public Class TORDSUPGRCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDSUPGRExt)

        ''' <summary>
        ''' Returns a new TORDSUPGRCollObsExt that holds the same entry objects. Editing an entry
        ''' through either list shows in both, and only which entries belong to each list is
        ''' independent.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDSUPGRExt)
            Dim value As New EXT.TORDSUPGRCollObsExt
            For Each entry As EXT.TORDSUPGRExt In Me
                value.Add(entry)
            Next
            Return value
        End Function

        ''' <summary>
        ''' Builds a new list from each entry's own DeepClone, keeping the same order. How deep the
        ''' copy goes is therefore decided by TORDSUPGRExt.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDSUPGRExt)


            Dim value As New EXT.TORDSUPGRCollObsExt
            Dim tmp As EXT.TORDSUPGRExt
            For Each entry As EXT.TORDSUPGRExt In Me
                tmp = New EXT.TORDSUPGRExt
                tmp = entry.DeepClone
                value.Add(tmp)
            Next

            Return value
        End Function

        ''' <summary>
        ''' Each entry's text is followed by "|#|", and the final marker is trimmed. For entries
        ''' serialized as "A" and "B", the text grows to "A|#|B|#|" and is trimmed to "A|#|B". An
        ''' empty list yields an empty string, because its length of 0 fails the check.
        ''' </summary>
        Public Function Serialize() As String
            Dim value As String = String.Empty
            Dim tmp As String = String.Empty
            For Each entry As EXT.TORDSUPGRExt In Me
                tmp = entry.Serialize
                value &= tmp & "|#|"
            Next
            If value.Length > 3 Then
                value = value.Remove(value.Length - 3)
            End If
            Return value
        End Function

        ''' <summary>
        ''' Appends rather than replaces: existing entries stay, and each piece becomes a new
        ''' TORDSUPGRExt filled by its Deserialize. Null or empty input adds nothing. The result is
        ''' this same list cast to TORDSUPGRCollObsExt, which throws InvalidCastException unless the
        ''' object is of that type.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDSUPGRCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TORDSUPGRCollObsExt)
            Dim lParts() As String
            ' VB's Split keeps empty pieces, so two adjacent markers produce an entry read from
            ' empty text.
            lParts = Split(pString, "|#|")
            Dim lEntry As EXT.TORDSUPGRExt
            For Each str As String In lParts
                lEntry = New EXT.TORDSUPGRExt
                lEntry.Deserialize(str)
                MyBase.Add(lEntry)
            Next
            Return CType(Me, EXT.TORDSUPGRCollObsExt)
        End Function

    End Class

    ''' <summary>
    ''' Record with ten values: a brand, a pointer made of table, code and id, a date, four decimal
    ''' amounts and a spare text field.
    ''' </summary>
    <Serializable> Public Class TORDTGEVOBase
        Inherits WellaVan.GLBTypeBase
        Private pvBrand As String
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As System.Int64
        Private pvDate As System.DateTime
        Private pvPurchasedDay As Decimal
        Private pvPurchasedTotal As Decimal
        Private pvDecisionFactor As Decimal
        Private pvCost As Decimal
        Private pvDummy100 As String

        Public Overridable Property fldBrand() As String
            Get
                Return Me.pvBrand
            End Get
            Set(ByVal Value As String)
                Me.pvBrand = Value
                ' The field is stored before NotifyPropertyChanged is called with the property's
                ' own name, so anything reacting to the call reads the new value. Every setter in
                ' these records follows this order.
                Me.NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldPointerTable() As String
            Get
                Return Me.pvPointerTable
            End Get
            Set(ByVal Value As String)
                Me.pvPointerTable = Value
                Me.NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd() As String
            Get
                Return Me.pvPointerCd
            End Get
            Set(ByVal Value As String)
                Me.pvPointerCd = Value
                Me.NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerId() As System.Int64
            Get
                Return Me.pvPointerId
            End Get
            Set(ByVal Value As System.Int64)
                Me.pvPointerId = Value
                Me.NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Overridable Property fldDate() As System.DateTime
            Get
                Return Me.pvDate
            End Get
            Set(ByVal Value As System.DateTime)
                Me.pvDate = Value
                Me.NotifyPropertyChanged("fldDate")
            End Set
        End Property

        Public Overridable Property fldPurchasedDay() As System.Decimal
            Get
                Return Me.pvPurchasedDay
            End Get
            Set(ByVal Value As System.Decimal)
                Me.pvPurchasedDay = Value
                Me.NotifyPropertyChanged("fldPurchasedDay")
            End Set
        End Property

        Public Overridable Property fldPurchasedTotal() As System.Decimal
            Get
                Return Me.pvPurchasedTotal
            End Get
            Set(ByVal Value As System.Decimal)
                Me.pvPurchasedTotal = Value
                Me.NotifyPropertyChanged("fldPurchasedTotal")
            End Set
        End Property

        Public Overridable Property fldDecisionFactor() As System.Decimal
            Get
                Return Me.pvDecisionFactor
            End Get
            Set(ByVal Value As System.Decimal)
                Me.pvDecisionFactor = Value
                Me.NotifyPropertyChanged("fldDecisionFactor")
            End Set
        End Property

        Public Overridable Property fldCost() As System.Decimal
            Get
                Return Me.pvCost
            End Get
            Set(ByVal Value As System.Decimal)
                Me.pvCost = Value
                Me.NotifyPropertyChanged("fldCost")
            End Set
        End Property

        Public Overridable Property fldDummy100() As String
            Get
                Return Me.pvDummy100
            End Get
            Set(ByVal Value As String)
                Me.pvDummy100 = Value
                Me.NotifyPropertyChanged("fldDummy100")
            End Set
        End Property

        ''' <summary>
        ''' Resets each value through its setter, so each one raises a notification. Strings become
        ''' empty rather than Nothing. Assigning Nothing to Int64 or Decimal gives 0, and assigning
        ''' it to DateTime gives DateTime.MinValue.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldBrand = String.Empty
            Me.fldPointerTable = String.Empty
            Me.fldPointerCd = String.Empty
            Me.fldPointerId = Nothing
            Me.fldDate = Nothing
            Me.fldPurchasedDay = Nothing
            Me.fldPurchasedTotal = Nothing
            Me.fldDecisionFactor = Nothing
            Me.fldCost = Nothing
            Me.fldDummy100 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field, including those held by GLBTypeBase, and keeps the
        ''' runtime type. The cast therefore works only when this object is a TORDTGEVOExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TORDTGEVOExt
            Return CType(Me.MemberwiseClone(), EXT.TORDTGEVOExt)
        End Function

        ''' <summary>
        ''' Copies the ten properties through the setters into a fresh TORDTGEVOExt, which raises
        ''' one notification per property while it is filled. Any other state held by GLBTypeBase is
        ''' whatever a new TORDTGEVOExt starts with.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TORDTGEVOExt
            Dim value As New EXT.TORDTGEVOExt

            'memberwise cloning take places all the way down no need to call subs near children
            value.fldBrand = Me.fldBrand
            value.fldPointerTable = Me.fldPointerTable
            value.fldPointerCd = Me.fldPointerCd
            value.fldPointerId = Me.fldPointerId
            value.fldDate = Me.fldDate
            value.fldPurchasedDay = Me.fldPurchasedDay
            value.fldPurchasedTotal = Me.fldPurchasedTotal
            value.fldDecisionFactor = Me.fldDecisionFactor
            value.fldCost = Me.fldCost
            value.fldDummy100 = Me.fldDummy100

            Return value
        End Function

        ''' <summary>
        ''' Writes the values in declaration order, each followed by "|@|". The order here must
        ''' match the indexes that Deserialize reads.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim value As String = String.Empty
            ' A String field that is still Nothing is written as empty text.
            value &= Me.fldBrand & "|@|"
            value &= Me.fldPointerTable & "|@|"
            value &= Me.fldPointerCd & "|@|"
            ' ToString formats numbers and the date with the current culture, and Deserialize
            ' parses them with CType under the current culture. The text therefore reads back
            ' correctly only under compatible culture settings; for example, a decimal may be
            ' written as "12.5" or as "12,5".
            value &= Me.fldPointerId.ToString & "|@|"
            value &= Me.fldDate.ToString & "|@|"
            value &= Me.fldPurchasedDay.ToString & "|@|"
            value &= Me.fldPurchasedTotal.ToString & "|@|"
            value &= Me.fldDecisionFactor.ToString & "|@|"
            value &= Me.fldCost.ToString & "|@|"
            value &= Me.fldDummy100 & "|@|"
            ' Every value appends its own marker, so the text ends in "|@|" and dropping three
            ' characters removes exactly that last marker.
            value = value.Remove(value.Length - 3)
            Return value
        End Function

        ''' <summary>
        ''' Expects the parts in Serialize's order, at least ten of them. Fewer parts raise
        ''' IndexOutOfRangeException, and extra parts are ignored. Values are assigned one at a
        ''' time, so a conversion error partway through leaves the earlier properties already
        ''' changed. Returns this same object cast to TORDTGEVOExt.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDTGEVOExt
            Dim lParts() As String
            lParts = Split(pString, "|@|")
            Me.fldBrand = lParts(0)
            Me.fldPointerTable = lParts(1)
            Me.fldPointerCd = lParts(2)
            ' CType from String follows VB conversion rules, so empty text for a number or a date
            ' raises an error here instead of giving 0.
            Me.fldPointerId = CType(lParts(3), System.Int64)
            Me.fldDate = CType(lParts(4), System.DateTime)
            Me.fldPurchasedDay = CType(lParts(5), System.Decimal)
            Me.fldPurchasedTotal = CType(lParts(6), System.Decimal)
            Me.fldDecisionFactor = CType(lParts(7), System.Decimal)
            Me.fldCost = CType(lParts(8), System.Decimal)
            Me.fldDummy100 = lParts(9)
            Return CType(Me, EXT.TORDTGEVOExt)
        End Function

        ''' <summary>
        ''' Copies each property into a new TORDTGEVOStruct whose member names match one to one.
        ''' FillType does the reverse.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TORDTGEVOStruct

            Dim lTORDTGEVOStruct = New STRUCT.TORDTGEVOStruct()

            lTORDTGEVOStruct.fldBrand = Me.fldBrand
            lTORDTGEVOStruct.fldPointerTable = Me.fldPointerTable
            lTORDTGEVOStruct.fldPointerCd = Me.fldPointerCd
            lTORDTGEVOStruct.fldPointerId = Me.fldPointerId
            lTORDTGEVOStruct.fldDate = Me.fldDate
            lTORDTGEVOStruct.fldPurchasedDay = Me.fldPurchasedDay
            lTORDTGEVOStruct.fldPurchasedTotal = Me.fldPurchasedTotal
            lTORDTGEVOStruct.fldDecisionFactor = Me.fldDecisionFactor
            lTORDTGEVOStruct.fldCost = Me.fldCost
            lTORDTGEVOStruct.fldDummy100 = Me.fldDummy100

            Return lTORDTGEVOStruct

        End Function

        ''' <summary>
        ''' Overwrites all ten properties through the setters, so each one raises a notification
        ''' even when its value is unchanged.
        ''' </summary>
        Public Sub FillType(ByVal pTORDTGEVOStruct As STRUCT.TORDTGEVOStruct)
            Me.fldBrand = pTORDTGEVOStruct.fldBrand
            Me.fldPointerTable = pTORDTGEVOStruct.fldPointerTable
            Me.fldPointerCd = pTORDTGEVOStruct.fldPointerCd
            Me.fldPointerId = pTORDTGEVOStruct.fldPointerId
            Me.fldDate = pTORDTGEVOStruct.fldDate
            Me.fldPurchasedDay = pTORDTGEVOStruct.fldPurchasedDay
            Me.fldPurchasedTotal = pTORDTGEVOStruct.fldPurchasedTotal
            Me.fldDecisionFactor = pTORDTGEVOStruct.fldDecisionFactor
            Me.fldCost = pTORDTGEVOStruct.fldCost
            Me.fldDummy100 = pTORDTGEVOStruct.fldDummy100
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so each member is looked up by name at run time. Any
        ''' object with ten writable members of these names works. A missing member fails at its own
        ''' assignment, after the earlier members have already been written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDTGEVOStruct As Object)
            pTORDTGEVOStruct.fldBrand = Me.fldBrand
            pTORDTGEVOStruct.fldPointerTable = Me.fldPointerTable
            pTORDTGEVOStruct.fldPointerCd = Me.fldPointerCd
            pTORDTGEVOStruct.fldPointerId = Me.fldPointerId
            pTORDTGEVOStruct.fldDate = Me.fldDate
            pTORDTGEVOStruct.fldPurchasedDay = Me.fldPurchasedDay
            pTORDTGEVOStruct.fldPurchasedTotal = Me.fldPurchasedTotal
            pTORDTGEVOStruct.fldDecisionFactor = Me.fldDecisionFactor
            pTORDTGEVOStruct.fldCost = Me.fldCost
            pTORDTGEVOStruct.fldDummy100 = Me.fldDummy100
        End Sub

        ''' <summary>
        ''' Late-bound reverse of FillStructThrift. Each value read from the object is converted at
        ''' run time to the property's type, so a value that cannot convert raises an error at that
        ''' property.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDTGEVOStruct As Object)
            Me.fldBrand = pTORDTGEVOStruct.fldBrand
            Me.fldPointerTable = pTORDTGEVOStruct.fldPointerTable
            Me.fldPointerCd = pTORDTGEVOStruct.fldPointerCd
            Me.fldPointerId = pTORDTGEVOStruct.fldPointerId
            Me.fldDate = pTORDTGEVOStruct.fldDate
            Me.fldPurchasedDay = pTORDTGEVOStruct.fldPurchasedDay
            Me.fldPurchasedTotal = pTORDTGEVOStruct.fldPurchasedTotal
            Me.fldDecisionFactor = pTORDTGEVOStruct.fldDecisionFactor
            Me.fldCost = pTORDTGEVOStruct.fldCost
            Me.fldDummy100 = pTORDTGEVOStruct.fldDummy100
        End Sub
    End Class

    ''' <summary>
    ''' Plain Collection of TORDTGEVOExt records. Unlike the observable lists, it raises no change
    ''' events when items are added.
    ''' </summary>
    <Serializable> Public Class TORDTGEVOCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TORDTGEVOExt)

        ''' <summary>
        ''' Returns a new TORDTGEVOCollExt that shares the same record objects, so a change to a
        ''' record is seen from both lists.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDTGEVOExt)
            Dim value As New EXT.TORDTGEVOCollExt
            For Each entry As EXT.TORDTGEVOExt In Me
                value.Add(entry)
            Next
            Return value
        End Function

        ''' <summary>
        ''' Each record is copied through its own DeepClone, so the new list shares no record
        ''' objects with this one.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDTGEVOExt)


            Dim value As New EXT.TORDTGEVOCollExt
            Dim tmp As EXT.TORDTGEVOExt
            For Each entry As EXT.TORDTGEVOExt In Me
                tmp = New EXT.TORDTGEVOExt
                tmp = entry.DeepClone
                value.Add(tmp)
            Next

            Return value
        End Function

        ''' <summary>
        ''' Records are joined by "|#|" and their values by "|@|". Reading back splits correctly
        ''' only when no text value contains either marker.
        ''' </summary>
        Public Function Serialize() As String
            Dim value As String = String.Empty
            Dim tmp As String = String.Empty
            For Each entry As EXT.TORDTGEVOExt In Me
                tmp = entry.Serialize
                value &= tmp & "|#|"
            Next
            If value.Length > 3 Then
                value = value.Remove(value.Length - 3)
            End If
            Return value
        End Function

        ''' <summary>
        ''' Adds to the existing items without clearing them. An empty string adds nothing. The cast
        ''' requires this instance to be a TORDTGEVOCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDTGEVOCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TORDTGEVOCollExt)
            Dim lParts() As String
            lParts = Split(pString, "|#|")
            Dim lEntry As EXT.TORDTGEVOExt
            For Each str As String In lParts
                lEntry = New EXT.TORDTGEVOExt
                lEntry.Deserialize(str)
                MyBase.Add(lEntry)
            Next
            Return CType(Me, EXT.TORDTGEVOCollExt)
        End Function

    End Class
    ''' <summary>
    ''' Observable list of TORDTGEVOExt records. Its clone and text rules match TORDTGEVOCollBase.
    ''' </summary>
    <Serializable> Public Class TORDTGEVOCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDTGEVOExt)

        ''' <summary>
        ''' Returns a new list that shares the entries. No handlers are attached to its
        ''' CollectionChanged event.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDTGEVOExt)
            Dim value As New EXT.TORDTGEVOCollObsExt
            For Each entry As EXT.TORDTGEVOExt In Me
                value.Add(entry)
            Next
            Return value
        End Function

        ''' <summary>
        ''' Fills the new list with each entry's DeepClone, so its records are independent of this
        ''' list's records.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDTGEVOExt)


            Dim value As New EXT.TORDTGEVOCollObsExt
            Dim tmp As EXT.TORDTGEVOExt
            For Each entry As EXT.TORDTGEVOExt In Me
                tmp = New EXT.TORDTGEVOExt
                tmp = entry.DeepClone
                value.Add(tmp)
            Next

            Return value
        End Function

        ''' <summary>
        ''' Uses the same framing as TORDTGEVOCollBase.Serialize, so text from either list type can
        ''' be read by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim value As String = String.Empty
            Dim tmp As String = String.Empty
            For Each entry As EXT.TORDTGEVOExt In Me
                tmp = entry.Serialize
                value &= tmp & "|#|"
            Next
            If value.Length > 3 Then
                value = value.Remove(value.Length - 3)
            End If
            Return value
        End Function

        ''' <summary>
        ''' Each record added here raises CollectionChanged, so listeners receive one Add
        ''' notification per piece, after that record is already filled.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDTGEVOCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TORDTGEVOCollObsExt)
            Dim lParts() As String
            lParts = Split(pString, "|#|")
            Dim lEntry As EXT.TORDTGEVOExt
            For Each str As String In lParts
                lEntry = New EXT.TORDTGEVOExt
                lEntry.Deserialize(str)
                MyBase.Add(lEntry)
            Next
            Return CType(Me, EXT.TORDTGEVOCollObsExt)
        End Function

    End Class

    ''' <summary>
    ''' Record with five values: an Int64 id, a pointer made of table, code and id, and a spare text
    ''' field. Its setters use the same store-then-notify order as TORDTGEVOBase.
    ''' </summary>
    <Serializable> Public Class TORDTGSGRBase
        Inherits WellaVan.GLBTypeBase
        Private pvId As System.Int64
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As System.Int64
        Private pvDummy50 As String

        Public Overridable Property fldId() As System.Int64
            Get
                Return Me.pvId
            End Get
            Set(ByVal Value As System.Int64)
                Me.pvId = Value
                Me.NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldPointerTable() As String
            Get
                Return Me.pvPointerTable
            End Get
            Set(ByVal Value As String)
                Me.pvPointerTable = Value
                Me.NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd() As String
            Get
                Return Me.pvPointerCd
            End Get
            Set(ByVal Value As String)
                Me.pvPointerCd = Value
                Me.NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerId() As System.Int64
            Get
                Return Me.pvPointerId
            End Get
            Set(ByVal Value As System.Int64)
                Me.pvPointerId = Value
                Me.NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Overridable Property fldDummy50() As String
            Get
                Return Me.pvDummy50
            End Get
            Set(ByVal Value As String)
                Me.pvDummy50 = Value
                Me.NotifyPropertyChanged("fldDummy50")
            End Set
        End Property

        ''' <summary>
        ''' The id and the pointer id become 0, and the text values become empty strings.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldId = Nothing
            Me.fldPointerTable = String.Empty
            Me.fldPointerCd = String.Empty
            Me.fldPointerId = Nothing
            Me.fldDummy50 = String.Empty
        End Sub

        ''' <summary>
        ''' Copies all fields, including base-class fields, and keeps the runtime type, so the cast
        ''' needs this object to be a TORDTGSGRExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TORDTGSGRExt
            Return CType(Me.MemberwiseClone(), EXT.TORDTGSGRExt)
        End Function

        ''' <summary>
        ''' Only the five properties are carried over into the fresh TORDTGSGRExt, each through its
        ''' notifying setter.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TORDTGSGRExt
            Dim value As New EXT.TORDTGSGRExt

            'memberwise cloning take places all the way down no need to call subs near children
            value.fldId = Me.fldId
            value.fldPointerTable = Me.fldPointerTable
            value.fldPointerCd = Me.fldPointerCd
            value.fldPointerId = Me.fldPointerId
            value.fldDummy50 = Me.fldDummy50

            Return value
        End Function

        ''' <summary>
        ''' Example: id 5, table "T", code "C", pointer id 7 and empty spare text build
        ''' "5|@|T|@|C|@|7|@||@|", which the trim reduces to "5|@|T|@|C|@|7|@|". An empty last value
        ''' therefore leaves a trailing marker. A Nothing string is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim value As String = String.Empty
            value &= Me.fldId.ToString & "|@|"
            value &= Me.fldPointerTable & "|@|"
            value &= Me.fldPointerCd & "|@|"
            value &= Me.fldPointerId.ToString & "|@|"
            value &= Me.fldDummy50 & "|@|"
            value = value.Remove(value.Length - 3)
            Return value
        End Function

        ''' <summary>
        ''' Splitting "5|@|T|@|C|@|7|@|" gives five parts with an empty last one, so the spare text
        ''' becomes "". Fewer than five parts raise IndexOutOfRangeException, and a part at index 0
        ''' or 3 that is not numeric fails in CType.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDTGSGRExt
            Dim lParts() As String
            lParts = Split(pString, "|@|")
            Me.fldId = CType(lParts(0), System.Int64)
            Me.fldPointerTable = lParts(1)
            Me.fldPointerCd = lParts(2)
            Me.fldPointerId = CType(lParts(3), System.Int64)
            Me.fldDummy50 = lParts(4)
            Return CType(Me, EXT.TORDTGSGRExt)
        End Function

        ''' <summary>
        ''' Copies the five properties into a new TORDTGSGRStruct with matching member names.
        ''' FillType reverses the copy.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TORDTGSGRStruct

            Dim lTORDTGSGRStruct = New STRUCT.TORDTGSGRStruct()

            lTORDTGSGRStruct.fldId = Me.fldId
            lTORDTGSGRStruct.fldPointerTable = Me.fldPointerTable
            lTORDTGSGRStruct.fldPointerCd = Me.fldPointerCd
            lTORDTGSGRStruct.fldPointerId = Me.fldPointerId
            lTORDTGSGRStruct.fldDummy50 = Me.fldDummy50

            Return lTORDTGSGRStruct

        End Function

        ''' <summary>
        ''' Each assignment goes through a setter, so loading a structure raises five notifications.
        ''' </summary>
        Public Sub FillType(ByVal pTORDTGSGRStruct As STRUCT.TORDTGSGRStruct)
            Me.fldId = pTORDTGSGRStruct.fldId
            Me.fldPointerTable = pTORDTGSGRStruct.fldPointerTable
            Me.fldPointerCd = pTORDTGSGRStruct.fldPointerCd
            Me.fldPointerId = pTORDTGSGRStruct.fldPointerId
            Me.fldDummy50 = pTORDTGSGRStruct.fldDummy50
        End Sub

        ''' <summary>
        ''' Late-bound by member name, so the target only needs writable members with these five
        ''' names. A missing one fails after the earlier members have been set.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDTGSGRStruct As Object)
            pTORDTGSGRStruct.fldId = Me.fldId
            pTORDTGSGRStruct.fldPointerTable = Me.fldPointerTable
            pTORDTGSGRStruct.fldPointerCd = Me.fldPointerCd
            pTORDTGSGRStruct.fldPointerId = Me.fldPointerId
            pTORDTGSGRStruct.fldDummy50 = Me.fldDummy50
        End Sub

        ''' <summary>
        ''' Values are converted at run time to each property's type. A value that cannot convert to
        ''' Int64 fails at fldId or fldPointerId.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDTGSGRStruct As Object)
            Me.fldId = pTORDTGSGRStruct.fldId
            Me.fldPointerTable = pTORDTGSGRStruct.fldPointerTable
            Me.fldPointerCd = pTORDTGSGRStruct.fldPointerCd
            Me.fldPointerId = pTORDTGSGRStruct.fldPointerId
            Me.fldDummy50 = pTORDTGSGRStruct.fldDummy50
        End Sub
    End Class

    ''' <summary>
    ''' Plain list of TORDTGSGRExt records. DeepClone gives each entry its own copy, while
    ''' ShallowClone shares the entries in a new list.
    ''' </summary>
    <Serializable> Public Class TORDTGSGRCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TORDTGSGRExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDTGSGRExt)
            Dim value As New EXT.TORDTGSGRCollExt
            For Each entry As EXT.TORDTGSGRExt In Me
                value.Add(entry)
            Next
            Return value
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDTGSGRExt)


            Dim value As New EXT.TORDTGSGRCollExt
            Dim tmp As EXT.TORDTGSGRExt
            For Each entry As EXT.TORDTGSGRExt In Me
                tmp = New EXT.TORDTGSGRExt
                tmp = entry.DeepClone
                value.Add(tmp)
            Next

            Return value
        End Function

        ''' <summary>
        ''' An empty list gives "". A single record gives its own text unchanged, for example
        ''' "5|@|T|@|C|@|7|@|", because the trim removes only the "|#|" that followed it.
        ''' </summary>
        Public Function Serialize() As String
            Dim value As String = String.Empty
            Dim tmp As String = String.Empty
            For Each entry As EXT.TORDTGSGRExt In Me
                tmp = entry.Serialize
                value &= tmp & "|#|"
            Next
            If value.Length > 3 Then
                value = value.Remove(value.Length - 3)
            End If
            Return value
        End Function

        ''' <summary>
        ''' Empty input adds nothing, and Serialize of an empty list returns "", so an empty list
        ''' reads back as empty. Records already in the list are kept, and the result is this list
        ''' cast to TORDTGSGRCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDTGSGRCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TORDTGSGRCollExt)
            Dim lParts() As String
            lParts = Split(pString, "|#|")
            Dim lEntry As EXT.TORDTGSGRExt
            For Each str As String In lParts
                lEntry = New EXT.TORDTGSGRExt
                lEntry.Deserialize(str)
                MyBase.Add(lEntry)
            Next
            Return CType(Me, EXT.TORDTGSGRCollExt)
        End Function

    End Class

End Namespace
