' A change-notifying record of eight fields (six Long, one Short, one String) is paired with
' collection classes that hold lists of such records. Every property setter stores its value and
' then calls NotifyPropertyChanged with the property's name, so Clear, Deserialize, FillType and
' FillTypeThrift raise one notification per field they set. A record round-trips as text:
' Serialize writes the fields in a fixed order joined by "|@|", and Deserialize reads them back by
' position, so both must list the fields in the same order. The collections join record texts with
' "|#|" and split on that marker again.
Imports WellaVan
Imports NorriNix.STRUCT
Imports NorriNix.EXT

Namespace BASE


  <Serializable()> _
  Public Class TINVCNLNKBase
    Inherits GLBTypeBase

    Private pvCreditnoteId As Long
    Public Overridable Property fldCreditnoteId As Long
      Get
        Return pvCreditnoteId
      End Get
      Set(value As Long)
        pvCreditnoteId = value
        NotifyPropertyChanged("fldCreditnoteId")
      End Set
    End Property

    Private pvSeqId As Long
    Public Overridable Property fldSeqId As Long
      Get
        Return pvSeqId
      End Get
      Set(value As Long)
        pvSeqId = value
        NotifyPropertyChanged("fldSeqId")
      End Set
    End Property

    Private pvInvoiceId As Long
    Public Overridable Property fldInvoiceId As Long
      Get
        Return pvInvoiceId
      End Get
      Set(value As Long)
        pvInvoiceId = value
        NotifyPropertyChanged("fldInvoiceId")
      End Set
    End Property

    Private pvLineId As Long
    Public Overridable Property fldLineId As Long
      Get
        Return pvLineId
      End Get
      Set(value As Long)
        pvLineId = value
        NotifyPropertyChanged("fldLineId")
      End Set
    End Property

    ''' <summary>
    ''' This field is a Short, so Deserialize accepts only text in the range -32768 to 32767 here. A
    ''' larger number raises an overflow error.
    ''' </summary>
    Private pvState As Short
    Public Overridable Property fldState As Short
      Get
        Return pvState
      End Get
      Set(value As Short)
        pvState = value
        NotifyPropertyChanged("fldState")
      End Set
    End Property

    Private pvNewCreditNoteId As Long
    Public Overridable Property fldNewCreditNoteId As Long
      Get
        Return pvNewCreditNoteId
      End Get
      Set(value As Long)
        pvNewCreditNoteId = value
        NotifyPropertyChanged("fldNewCreditNoteId")
      End Set
    End Property

    Private pvNewCreditNoteLineId As Long
    Public Overridable Property fldNewCreditNoteLineId As Long
      Get
        Return pvNewCreditNoteLineId
      End Get
      Set(value As Long)
        pvNewCreditNoteLineId = value
        NotifyPropertyChanged("fldNewCreditNoteLineId")
      End Set
    End Property

    Private pvDummy_84 As String
    Public Overridable Property fldDummy_84 As String
      Get
        Return pvDummy_84
      End Get
      Set(value As String)
        pvDummy_84 = value
        NotifyPropertyChanged("fldDummy_84")
      End Set
    End Property


    ''' <summary>
    ''' Numeric fields go to 0 and the string field to empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

      ' Each assignment goes through the property setter, so Clear raises eight change
      ' notifications, one per field, even for fields that already held their cleared value.
      Me.fldCreditnoteId = Nothing
      Me.fldSeqId = Nothing
      Me.fldInvoiceId = Nothing
      Me.fldLineId = Nothing
      Me.fldState = Nothing
      Me.fldNewCreditNoteId = Nothing
      Me.fldNewCreditNoteLineId = Nothing
      Me.fldDummy_84 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As TINVCNLNKExt
      ' MemberwiseClone keeps the exact runtime type, and the DirectCast throws
      ' InvalidCastException if this instance is not a TINVCNLNKExt. Every field here is a number
      ' or an immutable string, so the copy's fields can be changed without affecting this object.
      Return DirectCast(Me.MemberwiseClone, TINVCNLNKExt)
    End Function

    ''' <summary>
    ''' The copy is built as a new TINVCNLNKExt through the setters, so it is always exactly that
    ''' type even when this object is a further subclass, unlike ShallowClone.
    ''' </summary>
    Public Overridable Function DeepClone() As TINVCNLNKExt
      Dim lcT As New TINVCNLNKExt

      lcT.fldCreditnoteId = Me.fldCreditnoteId
      lcT.fldSeqId = Me.fldSeqId
      lcT.fldInvoiceId = Me.fldInvoiceId
      lcT.fldLineId = Me.fldLineId
      lcT.fldState = Me.fldState
      lcT.fldNewCreditNoteId = Me.fldNewCreditNoteId
      lcT.fldNewCreditNoteLineId = Me.fldNewCreditNoteLineId
      lcT.fldDummy_84 = Me.fldDummy_84

      Return lcT
    End Function

    ''' <summary>
    ''' Example: values 12, 1, 40, 3, 0, 0, 0 and an empty text field build
    ''' "12|@|1|@|40|@|3|@|0|@|0|@|0|@||@|". Removing the last three characters leaves
    ''' "12|@|1|@|40|@|3|@|0|@|0|@|0|@|", which still splits into eight pieces with an empty last
    ''' one.
    ''' </summary>
    Public Overridable Function Serialize() As String
      Dim lcResult As String = String.Empty

      lcResult &= Me.fldCreditnoteId.ToString & "|@|"
      lcResult &= Me.fldSeqId.ToString & "|@|"
      lcResult &= Me.fldInvoiceId.ToString & "|@|"
      lcResult &= Me.fldLineId.ToString & "|@|"
      lcResult &= Me.fldState.ToString & "|@|"
      lcResult &= Me.fldNewCreditNoteId.ToString & "|@|"
      lcResult &= Me.fldNewCreditNoteLineId.ToString & "|@|"
      ' A Nothing string field is written as empty text. Text containing "|@|" or "|#|" would not
      ' read back as one field.
      lcResult &= Me.fldDummy_84 & "|@|"

      ' Eight separators were appended, so the text is always longer than three characters and
      ' only the final "|@|" is removed.
      lcResult = lcResult.Remove(lcResult.Length - 3)

      Return lcResult
    End Function


    Public Overridable Function Deserialize(pString As String) As TINVCNLNKExt
      ' This needs at least eight pieces. With fewer, the first index past the end throws
      ' IndexOutOfRangeException after the fields before it have already been set. Pieces past the
      ' eighth are ignored.
      Dim lcResult() As String = Split(pString, "|@|")

      ' Each text piece is converted to the property's type when assigned. An empty or non-numeric
      ' piece throws InvalidCastException and leaves the earlier fields changed.
      Me.fldCreditnoteId = lcResult(0)
      Me.fldSeqId = lcResult(1)
      Me.fldInvoiceId = lcResult(2)
      Me.fldLineId = lcResult(3)
      Me.fldState = lcResult(4)
      Me.fldNewCreditNoteId = lcResult(5)
      Me.fldNewCreditNoteLineId = lcResult(6)
      Me.fldDummy_84 = lcResult(7)

      Return DirectCast(Me, TINVCNLNKExt)

    End Function
    ''' <summary>
    ''' Each field is copied into a new TINVCNLNKStruct in the same order as Serialize, and FillType
    ''' performs the reverse copy.
    ''' </summary>
    Public Function FillStruct() As TINVCNLNKStruct

      Dim lcT As New TINVCNLNKStruct

      lcT.fldCreditnoteId = Me.fldCreditnoteId
      lcT.fldSeqId = Me.fldSeqId
      lcT.fldInvoiceId = Me.fldInvoiceId
      lcT.fldLineId = Me.fldLineId
      lcT.fldState = Me.fldState
      lcT.fldNewCreditNoteId = Me.fldNewCreditNoteId
      lcT.fldNewCreditNoteLineId = Me.fldNewCreditNoteLineId
      lcT.fldDummy_84 = Me.fldDummy_84

      Return lcT
    End Function
    ''' <summary>
    ''' Every field is set from the struct through the setters, so each one raises a change
    ''' notification.
    ''' </summary>
    Public Sub FillType(ByVal pTINVCNLNKStruct As TINVCNLNKStruct)

      Me.fldCreditnoteId = pTINVCNLNKStruct.fldCreditnoteId
      Me.fldSeqId = pTINVCNLNKStruct.fldSeqId
      Me.fldInvoiceId = pTINVCNLNKStruct.fldInvoiceId
      Me.fldLineId = pTINVCNLNKStruct.fldLineId
      Me.fldState = pTINVCNLNKStruct.fldState
      Me.fldNewCreditNoteId = pTINVCNLNKStruct.fldNewCreditNoteId
      Me.fldNewCreditNoteLineId = pTINVCNLNKStruct.fldNewCreditNoteLineId
      Me.fldDummy_84 = pTINVCNLNKStruct.fldDummy_84

    End Sub

    ''' <summary>
    ''' Fills the struct the caller hands in, by member name.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVCNLNKStruct As Object)


      ' The binding is late, so each member name is looked up on the object at run time. A target
      ' lacking one of these members throws MissingMemberException partway through, after the
      ' earlier members were set.
      pTINVCNLNKStruct.fldCreditnoteId = Me.fldCreditnoteId
      pTINVCNLNKStruct.fldSeqId = Me.fldSeqId
      pTINVCNLNKStruct.fldInvoiceId = Me.fldInvoiceId
      pTINVCNLNKStruct.fldLineId = Me.fldLineId
      pTINVCNLNKStruct.fldState = Me.fldState
      pTINVCNLNKStruct.fldNewCreditNoteId = Me.fldNewCreditNoteId
      pTINVCNLNKStruct.fldNewCreditNoteLineId = Me.fldNewCreditNoteLineId
      pTINVCNLNKStruct.fldDummy_84 = Me.fldDummy_84

    End Sub

    ''' <summary>
    ''' The eight members are read by name at run time, and each is converted to this class's
    ''' property type. Any object that has those members works, not only one struct type.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTINVCNLNKStruct As Object)

      Me.fldCreditnoteId = pTINVCNLNKStruct.fldCreditnoteId
      Me.fldSeqId = pTINVCNLNKStruct.fldSeqId
      Me.fldInvoiceId = pTINVCNLNKStruct.fldInvoiceId
      Me.fldLineId = pTINVCNLNKStruct.fldLineId
      Me.fldState = pTINVCNLNKStruct.fldState
      Me.fldNewCreditNoteId = pTINVCNLNKStruct.fldNewCreditNoteId
      Me.fldNewCreditNoteLineId = pTINVCNLNKStruct.fldNewCreditNoteLineId
      Me.fldDummy_84 = pTINVCNLNKStruct.fldDummy_84

    End Sub


  End Class

  <Serializable()> _
  Public Class TINVCNLNKCollBase
    Inherits ObjectModel.Collection(Of NorriNix.EXT.TINVCNLNKExt)

    ''' <summary>
    ''' The copy is a new list holding the same items.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCNLNKExt)
      Dim lcTClone As New NorriNix.EXT.TINVCNLNKCollExt
      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        lcTClone.Add(TObject)
      Next
      Return lcTClone
    End Function

    ''' <summary>
    ''' Every item is replaced by its own DeepClone copy, so the new list shares no record objects
    ''' with this one.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCNLNKExt)
      Dim lcTClone As New NorriNix.EXT.TINVCNLNKCollExt

      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        Dim lcTTClone As New NorriNix.EXT.TINVCNLNKExt

        lcTTClone = TObject.DeepClone
        lcTClone.Add(lcTTClone)
      Next

      Return lcTClone
    End Function

    ''' <summary>
    ''' Example: two records whose texts are R1 and R2 give "R1|#|R2". The trailing marker is
    ''' removed only when the text is longer than three characters, so an empty list yields an empty
    ''' string.
    ''' </summary>
    Public Function Serialize() As String
      Dim lcTString As String = String.Empty
      Dim lcResult As String = String.Empty

      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        lcTString = TObject.Serialize
        lcResult &= lcTString & "|#|"
      Next

      If lcResult.Length > 3 Then
        lcResult = lcResult.Remove(lcResult.Length - 3)
      End If

      Return lcResult
    End Function

    ''' <summary>
    ''' New records are appended after any already in the list. A piece that is not valid record
    ''' text throws from TINVCNLNKExt.Deserialize after the earlier pieces were added.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVCNLNKCollExt
      ' Empty input adds no entries, matching what Serialize gives for an empty collection.
      If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVCNLNKCollExt)
      Dim lcResult() As String = Split(pString, "|#|")

      Dim lcTINVCNLNKStruct As NorriNix.EXT.TINVCNLNKExt

      For Each lcString As String In lcResult
        lcTINVCNLNKStruct = New NorriNix.EXT.TINVCNLNKExt
        lcTINVCNLNKStruct.Deserialize(lcString)

        MyBase.Add(lcTINVCNLNKStruct)
      Next

      Return CType(Me, NorriNix.EXT.TINVCNLNKCollExt)
    End Function


  End Class

  ''' <summary>
  ''' Observable variant. The ShallowClone copy keeps no subscribed handlers, and each Add in
  ''' Deserialize raises a change event.
  ''' </summary>
  <Serializable()> _
  Public Class TINVCNLNKCollObsBase
    Inherits ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCNLNKExt)

    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCNLNKExt)
      Dim lcTClone As New NorriNix.EXT.TINVCNLNKCollObsExt
      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        lcTClone.Add(TObject)
      Next
      Return lcTClone
    End Function

    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCNLNKExt)
      Dim lcTClone As New NorriNix.EXT.TINVCNLNKCollObsExt

      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        Dim lcTTClone As New NorriNix.EXT.TINVCNLNKExt

        lcTTClone = TObject.DeepClone
        lcTClone.Add(lcTTClone)
      Next

      Return lcTClone
    End Function

    Public Function Serialize() As String
      Dim lcTString As String = String.Empty
      Dim lcResult As String = String.Empty

      For Each TObject As NorriNix.EXT.TINVCNLNKExt In Me
        lcTString = TObject.Serialize
        lcResult &= lcTString & "|#|"
      Next

      If lcResult.Length > 3 Then
        lcResult = lcResult.Remove(lcResult.Length - 3)
      End If

      Return lcResult
    End Function

    ''' <summary>
    ''' The returned object is this instance cast to TINVCNLNKCollObsExt, and the cast throws if the
    ''' instance is only a TINVCNLNKCollObsBase.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVCNLNKCollObsExt
      If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVCNLNKCollObsExt)
      Dim lcResult() As String = Split(pString, "|#|")

      Dim lcTINVCNLNKStruct As NorriNix.EXT.TINVCNLNKExt

      For Each lcString As String In lcResult
        lcTINVCNLNKStruct = New NorriNix.EXT.TINVCNLNKExt
        lcTINVCNLNKStruct.Deserialize(lcString)

        MyBase.Add(lcTINVCNLNKStruct)
      Next

      Return CType(Me, NorriNix.EXT.TINVCNLNKCollObsExt)
    End Function


  End Class

End Namespace
