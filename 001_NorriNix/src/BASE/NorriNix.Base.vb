' Holds three kinds of records as data objects, and collections of them, each able to copy itself,
' turn itself into delimited text and load itself back from that text. A record writes its fields
' in a fixed order, joined by "|@|". A collection joins its records' texts with "|#|". Reading
' splits on "|#|", creates one new item per piece and lets that item split its piece on "|@|".
' Records can also be copied field by field to and from struct types, directly or through
' late-bound objects. The clone and load methods return the EXT subclasses, so instances are
' expected to be of those types.
Imports System.Collections.ObjectModel
Namespace BASE

#Region "TINVINVHD"

  ''' <summary>
  ''' Cloning and text conversion for this collection are left to each TINVInvhdExt item: its
  ''' DeepClone, Serialize and Deserialize are called here, and the record format comes from that
  ''' item type.
  ''' </summary>
  <Serializable()> _
  Public Class TINVINVHDCollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVInvhdExt)

#Region "Clone"

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing on one does not show in
    ''' the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of NorriNix.EXT.TINVInvhdExt)
      ' Builds the EXT collection type and returns it through the base return type, so callers can
      ' cast the result back to TINVInvhdCollObsExt.
      Dim objTINVInvhdCollObsExt As New NorriNix.EXT.TINVInvhdCollObsExt
      For Each objTINVInvhdExt As NorriNix.EXT.TINVInvhdExt In Me
        objTINVInvhdCollObsExt.Add(objTINVInvhdExt)
      Next
      Return objTINVInvhdCollObsExt
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of NorriNix.EXT.TINVInvhdExt)
      Dim objTINVInvhdCollObsExt As New NorriNix.EXT.TINVInvhdCollObsExt
      Dim objTINVInvhdTmpExt As NorriNix.EXT.TINVInvhdExt
      For Each objTINVInvhdExt As NorriNix.EXT.TINVInvhdExt In Me
        objTINVInvhdTmpExt = New NorriNix.EXT.TINVInvhdExt
        ' Each item produces its own copy, so changing a copied item leaves the original
        ' untouched. This differs from ShallowClone, where both lists hold the same item objects.
        objTINVInvhdTmpExt = objTINVInvhdExt.DeepClone()
        objTINVInvhdCollObsExt.Add(objTINVInvhdTmpExt)
      Next
      Return objTINVInvhdCollObsExt
    End Function

#End Region

#Region "Serialize"

    Public Function Serialize() As String
      Dim strResult As String = System.String.Empty
      Dim strTemp As String = System.String.Empty
      For Each objTINVInvhdExt As NorriNix.EXT.TINVInvhdExt In Me
        strTemp = objTINVInvhdExt.Serialize()
        ' Every record is followed by the separator. Records "A" and "B" give "A|#|B|#|", and the
        ' trim below turns that into "A|#|B".
        strResult = strResult & strTemp & "|#|"
      Next
      ' An empty collection leaves the result empty, and Remove would throw on a string shorter
      ' than 3. The guard lets an empty collection serialize to "".
      If strResult.Length > 3 Then strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVInvhdCollObsExt
      ' Empty or Nothing input leaves the collection unchanged, which matches what Serialize
      ' returns for an empty collection, so the round trip holds.
      If String.IsNullOrEmpty(pString) Then Return Me
      Dim strArray As String()
      ' Loaded items are appended to whatever the collection already holds, because nothing is
      ' cleared first.
      strArray = Split(pString, "|#|")
      Dim objTINVInvhdExt As NorriNix.EXT.TINVInvhdExt
      For Each strItem As String In strArray
        objTINVInvhdExt = New NorriNix.EXT.TINVInvhdExt
        objTINVInvhdExt.Deserialize(strItem)
        ' Each Add on this observable collection raises its own CollectionChanged event, so
        ' loading n records raises n events.
        Me.Add(objTINVInvhdExt)
      Next
      Return Me
    End Function

#End Region

  End Class

#End Region

#Region "TINVLOGAC"

  ''' <summary>
  ''' One record of nine fields. Each field sits behind a property whose setter raises a change
  ''' notification through the base class.
  ''' </summary>
  <Serializable()> _
  Public Class TINVLOGACBase
    Inherits WellaVan.GLBTypeBase

#Region "Members / Properties"

#Region "fldInvoiceCategoryId"
    Private pvInvoiceCategoryId As Long

    Public Overridable Property fldInvoiceCategoryId() As Long
      Get
        Return pvInvoiceCategoryId
      End Get
      Set(ByVal value As Long)
        ' The notification is raised on every assignment, even when the new value equals the old
        ' one, because the setter does not compare them.
        pvInvoiceCategoryId = value
        Me.NotifyPropertyChanged("fldInvoiceCategoryId")
      End Set
    End Property
#End Region

#Region "fldInvoiceId"
    Private pvInvoiceId As Long

    Public Overridable Property fldInvoiceId() As Long
      Get
        Return pvInvoiceId
      End Get
      Set(ByVal value As Long)
        pvInvoiceId = value
        Me.NotifyPropertyChanged("fldInvoiceId")
      End Set
    End Property
#End Region

#Region "fldInvoiceLineId"
    Private pvInvoiceLineId As Long

    Public Overridable Property fldInvoiceLineId() As Long
      Get
        Return pvInvoiceLineId
      End Get
      Set(ByVal value As Long)
        pvInvoiceLineId = value
        Me.NotifyPropertyChanged("fldInvoiceLineId")
      End Set
    End Property
#End Region

#Region "fldActionId"
    ''' <summary>
    ''' A Short holds -32768 to 32767. Deserialize reads this field with CShort, so text outside
    ''' that range fails with an OverflowException.
    ''' </summary>
    Private pvActionId As Short

    Public Overridable Property fldActionId() As Short
      Get
        Return pvActionId
      End Get
      Set(ByVal value As Short)
        pvActionId = value
        Me.NotifyPropertyChanged("fldActionId")
      End Set
    End Property
#End Region

#Region "fldActionDT"
    ''' <summary>
    ''' A Date left unset, or cleared to Nothing, holds Date.MinValue.
    ''' </summary>
    Private pvActionDT As Date

    Public Overridable Property fldActionDT() As Date
      Get
        Return pvActionDT
      End Get
      Set(ByVal value As Date)
        pvActionDT = value
        Me.NotifyPropertyChanged("fldActionDT")
      End Set
    End Property
#End Region

#Region "fldActionUserId"
    Private pvActionUserId As Long

    Public Overridable Property fldActionUserId() As Long
      Get
        Return pvActionUserId
      End Get
      Set(ByVal value As Long)
        pvActionUserId = value
        Me.NotifyPropertyChanged("fldActionUserId")
      End Set
    End Property
#End Region

#Region "fldOldValue"
    Private pvOldValue As String

    Public Overridable Property fldOldValue() As String
      Get
        Return pvOldValue
      End Get
      Set(ByVal value As String)
        pvOldValue = value
        Me.NotifyPropertyChanged("fldOldValue")
      End Set
    End Property
#End Region

#Region "fldNewValue"
    Private pvNewValue As String

    Public Overridable Property fldNewValue() As String
      Get
        Return pvNewValue
      End Get
      Set(ByVal value As String)
        pvNewValue = value
        Me.NotifyPropertyChanged("fldNewValue")
      End Set
    End Property
#End Region

#Region "fldDummy100"
    Private pvDummy100 As String

    Public Overridable Property fldDummy100() As String
      Get
        Return pvDummy100
      End Get
      Set(ByVal value As String)
        pvDummy100 = value
        Me.NotifyPropertyChanged("fldDummy100")
      End Set
    End Property
#End Region

#End Region

#Region "Clear"

    ''' <summary>
    ''' Resets go through the properties rather than the private fields, so one Clear raises nine
    ''' change notifications. Strings become String.Empty, not Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
      fldInvoiceCategoryId = 0
      fldInvoiceId = 0
      fldInvoiceLineId = 0
      fldActionId = 0
      fldActionDT = Nothing
      fldActionUserId = 0
      fldOldValue = System.String.Empty
      fldNewValue = System.String.Empty
      fldDummy100 = System.String.Empty
    End Sub

#End Region

#Region "Clone"

    Public Overridable Function ShallowClone() As EXT.TINVLOGACExt
      ' MemberwiseClone copies every field, including string references, into a new object of the
      ' same runtime type. DirectCast succeeds only when that type is TINVLOGACExt or derives from
      ' it; otherwise it throws InvalidCastException.
      Return DirectCast(Me.MemberwiseClone(), EXT.TINVLOGACExt)
    End Function

    Public Overridable Function DeepClone() As EXT.TINVLOGACExt
      ' Every field is a value type or an immutable string, so copying the nine properties gives a
      ' fully independent record. Anything else the base class holds is not carried over; the new
      ' instance starts with its own defaults.
      Dim objTINVLOGACExt As New EXT.TINVLOGACExt
      objTINVLOGACExt.fldInvoiceCategoryId = Me.fldInvoiceCategoryId
      objTINVLOGACExt.fldInvoiceId = Me.fldInvoiceId
      objTINVLOGACExt.fldInvoiceLineId = Me.fldInvoiceLineId
      objTINVLOGACExt.fldActionId = Me.fldActionId
      objTINVLOGACExt.fldActionDT = Me.fldActionDT
      objTINVLOGACExt.fldActionUserId = Me.fldActionUserId
      objTINVLOGACExt.fldOldValue = Me.fldOldValue
      objTINVLOGACExt.fldNewValue = Me.fldNewValue
      objTINVLOGACExt.fldDummy100 = Me.fldDummy100
      Return objTINVLOGACExt
    End Function

#End Region

#Region "Serialize"

    Public Overridable Function Serialize() As String
      Dim strResult As String = System.String.Empty
      ' Field order here must match the indexes Deserialize reads; moving or adding a field means
      ' changing both methods together.
      strResult = strResult & fldInvoiceCategoryId.ToString & "|@|"
      strResult = strResult & fldInvoiceId.ToString & "|@|"
      strResult = strResult & fldInvoiceLineId.ToString & "|@|"
      strResult = strResult & fldActionId.ToString & "|@|"
      ' Date.ToString and CDate both follow the current culture. The text can only be read back
      ' where the culture matches the one that wrote it.
      strResult = strResult & fldActionDT.ToString & "|@|"
      strResult = strResult & fldActionUserId.ToString & "|@|"
      ' A string that is Nothing concatenates as empty, so it comes back as "" after a round trip.
      ' A value containing "|@|" would split into extra parts and shift every later field.
      strResult = strResult & fldOldValue & "|@|"
      strResult = strResult & fldNewValue & "|@|"
      strResult = strResult & fldDummy100 & "|@|"
      ' The text always ends with the separator because the record has fields, so removing the
      ' last 3 characters is always possible. For example "5|@|...|@|x|@|" becomes "5|@|...|@|x".
      strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Overridable Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVLOGACExt
      ' Fields are read by position. Text with fewer than nine parts throws
      ' IndexOutOfRangeException, and text with more parts has the extras ignored.
      Dim strArray() As String = Split(pString, "|@|")

      ' Each property is assigned as soon as it is parsed. If a later part fails to convert, the
      ' earlier fields already hold their new values and have raised notifications.
      fldInvoiceCategoryId = CLng(strArray(0))
      fldInvoiceId = CLng(strArray(1))
      fldInvoiceLineId = CLng(strArray(2))
      fldActionId = CShort(strArray(3))
      fldActionDT = CDate(strArray(4))
      fldActionUserId = CLng(strArray(5))
      fldOldValue = strArray(6)
      fldNewValue = strArray(7)
      fldDummy100 = strArray(8)
      ' Returning Me as TINVLOGACExt narrows the instance to that type, so this succeeds only when
      ' the object really is a TINVLOGACExt. Returning Me lets a call be chained straight after
      ' construction.
      Return Me
    End Function

#End Region

#Region "FillStruct"

    ''' <summary>
    ''' Copies the nine values one to one into a new STRUCT.TINVLOGACStruct; later changes to this
    ''' record do not reach the returned value.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TINVLOGACStruct
      Dim objResult As New STRUCT.TINVLOGACStruct
      With objResult
        .fldInvoiceCategoryId = fldInvoiceCategoryId
        .fldInvoiceId = fldInvoiceId
        .fldInvoiceLineId = fldInvoiceLineId
        .fldActionId = fldActionId
        .fldActionDT = fldActionDT
        .fldActionUserId = fldActionUserId
        .fldOldValue = fldOldValue
        .fldNewValue = fldNewValue
        .fldDummy100 = fldDummy100
      End With
      Return objResult
    End Function

#End Region

#Region "FillType"

    ''' <summary>
    ''' Overwrites all nine properties from the struct, raising one change notification per field.
    ''' </summary>
    Public Sub FillType(pTINVLOGACStruct As STRUCT.TINVLOGACStruct)
      With pTINVLOGACStruct
        fldInvoiceCategoryId = .fldInvoiceCategoryId
        fldInvoiceId = .fldInvoiceId
        fldInvoiceLineId = .fldInvoiceLineId
        fldActionId = .fldActionId
        fldActionDT = .fldActionDT
        fldActionUserId = .fldActionUserId
        fldOldValue = .fldOldValue
        fldNewValue = .fldNewValue
        fldDummy100 = .fldDummy100
      End With
    End Sub

#End Region

#Region "FillStructThrift"
    ''' <summary>
    ''' The parameter is late-bound. Any object whose members have these names can be filled, and a
    ''' missing or read-only member fails only at run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVLOGACStruct As Object)
      pTINVLOGACStruct.fldInvoiceCategoryId = fldInvoiceCategoryId
      pTINVLOGACStruct.fldInvoiceId = fldInvoiceId
      pTINVLOGACStruct.fldInvoiceLineId = fldInvoiceLineId
      pTINVLOGACStruct.fldActionId = fldActionId
      pTINVLOGACStruct.fldActionDT = fldActionDT
      pTINVLOGACStruct.fldActionUserId = fldActionUserId
      pTINVLOGACStruct.fldOldValue = fldOldValue
      pTINVLOGACStruct.fldNewValue = fldNewValue
      pTINVLOGACStruct.fldDummy100 = fldDummy100
    End Sub
#End Region

#Region "FillTypeThrift"

    ''' <summary>
    ''' Values are read by name at run time and converted to each property's type on assignment. A
    ''' value that cannot convert, such as non-numeric text for fldActionId, throws during
    ''' assignment, after earlier fields have already been set.
    ''' </summary>
    Public Sub FillTypeThrift(pTINVLOGACStruct As Object)
      fldInvoiceCategoryId = pTINVLOGACStruct.fldInvoiceCategoryId
      fldInvoiceId = pTINVLOGACStruct.fldInvoiceId
      fldInvoiceLineId = pTINVLOGACStruct.fldInvoiceLineId
      fldActionId = pTINVLOGACStruct.fldActionId
      fldActionDT = pTINVLOGACStruct.fldActionDT
      fldActionUserId = pTINVLOGACStruct.fldActionUserId
      fldOldValue = pTINVLOGACStruct.fldOldValue
      fldNewValue = pTINVLOGACStruct.fldNewValue
      fldDummy100 = pTINVLOGACStruct.fldDummy100
    End Sub
#End Region

  End Class

  ''' <summary>
  ''' This plain collection raises no change events. It writes the same text format as the
  ''' observable variant below, so text from either can be loaded into the other.
  ''' </summary>
  <Serializable()> _
  Public Class TINVLOGACCollBase
    Inherits Collection(Of NorriNix.EXT.TINVLOGACExt)

#Region "Clone"

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing on one does not show in
    ''' the other. Use DeepClone for independent items.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of EXT.TINVLOGACExt)
      Dim objTINVLOGACCollExt As New EXT.TINVLOGACCollExt
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        objTINVLOGACCollExt.Add(objTINVLOGACExt)
      Next
      Return objTINVLOGACCollExt
    End Function

    ''' <summary>
    ''' The copy is only as deep as TINVLOGACExt.DeepClone, which here copies all nine fields into a
    ''' new record.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of EXT.TINVLOGACExt)
      Dim objTINVLOGACCollExt As New EXT.TINVLOGACCollExt
      Dim objTINVLOGACTmpExt As EXT.TINVLOGACExt
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        objTINVLOGACTmpExt = New EXT.TINVLOGACExt
        objTINVLOGACTmpExt = objTINVLOGACExt.DeepClone()
        objTINVLOGACCollExt.Add(objTINVLOGACTmpExt)
      Next
      Return objTINVLOGACCollExt
    End Function

#End Region

#Region "Serialize"

    Public Function Serialize() As String
      Dim strResult As String = System.String.Empty
      Dim strTemp As String = System.String.Empty
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        strTemp = objTINVLOGACExt.Serialize()
        strResult = strResult & strTemp & "|#|"
      Next
      ' Only trims when there is a trailing separator; an empty collection returns "".
      If strResult.Length > 3 Then strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVLOGACCollExt
      If String.IsNullOrEmpty(pString) Then Return Me
      Dim strArray As String()
      ' For example "1|@|...|#|2|@|..." splits into two record texts, and each is passed whole to
      ' a new item's Deserialize.
      strArray = Split(pString, "|#|")
      Dim objTINVLOGACExt As EXT.TINVLOGACExt
      For Each strItem As String In strArray
        objTINVLOGACExt = New EXT.TINVLOGACExt
        objTINVLOGACExt.Deserialize(strItem)
        Me.Add(objTINVLOGACExt)
      Next
      Return Me
    End Function

#End Region

  End Class

  ''' <summary>
  ''' Observable variant of the collection above, for callers that need CollectionChanged events;
  ''' its clone and text methods behave the same way.
  ''' </summary>
  <Serializable()> _
  Public Class TINVLOGACCollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVLOGACExt)

#Region "Clone"

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing on one does not show in
    ''' the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of NorriNix.EXT.TINVLOGACExt)
      Dim objTINVLOGACCollExt As New EXT.TINVLOGACCollObsExt
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        objTINVLOGACCollExt.Add(objTINVLOGACExt)
      Next
      Return objTINVLOGACCollExt
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of NorriNix.EXT.TINVLOGACExt)
      Dim objTINVLOGACCollExt As New EXT.TINVLOGACCollObsExt
      Dim objTINVLOGACTmpExt As EXT.TINVLOGACExt
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        objTINVLOGACTmpExt = New EXT.TINVLOGACExt
        ' Each item yields an independent TINVLOGACExt, so the copied collection can be edited
        ' without touching the source records.
        objTINVLOGACTmpExt = objTINVLOGACExt.DeepClone()
        objTINVLOGACCollExt.Add(objTINVLOGACTmpExt)
      Next
      Return objTINVLOGACCollExt
    End Function

#End Region

#Region "Serialize"

    Public Function Serialize() As String
      Dim strResult As String = System.String.Empty
      Dim strTemp As String = System.String.Empty
      For Each objTINVLOGACExt As EXT.TINVLOGACExt In Me
        strTemp = objTINVLOGACExt.Serialize()
        strResult = strResult & strTemp & "|#|"
      Next
      ' Same guard as the other collections: an empty collection returns "" and no characters are
      ' removed.
      If strResult.Length > 3 Then strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVLOGACCollObsExt
      ' Empty input returns this collection unchanged, and non-empty input appends to it without
      ' clearing.
      If String.IsNullOrEmpty(pString) Then Return Me
      Dim strArray As String()
      strArray = Split(pString, "|#|")
      Dim objTINVLOGACExt As EXT.TINVLOGACExt
      For Each strItem As String In strArray
        objTINVLOGACExt = New EXT.TINVLOGACExt
        ' A record with too few parts or an unconvertible value throws here, leaving the records
        ' added before it in the collection.
        objTINVLOGACExt.Deserialize(strItem)
        Me.Add(objTINVLOGACExt)
      Next
      Return Me
    End Function

#End Region

  End Class

#End Region

#Region "TINVPRCAL"

  ''' <summary>
  ''' One record of six fields, with the same notification, clone, text and struct-copy pattern as
  ''' the record above. Fields are written and read at positions 0 to 5.
  ''' </summary>
  <Serializable()> _
  Public Class TINVPRCALBase
    Inherits WellaVan.GLBTypeBase

#Region "Members / Properties"

#Region "fldTBL_CATEG_ID"
    Private pvTBL_CATEG_ID As Long

    Public Overridable Property fldTBL_CATEG_ID() As Long
      Get
        Return pvTBL_CATEG_ID
      End Get
      Set(ByVal value As Long)
        pvTBL_CATEG_ID = value
        Me.NotifyPropertyChanged("fldTBL_CATEG_ID")
      End Set
    End Property
#End Region

#Region "fldTBL_INVPRGRP00_ID"
    Private pvTBL_INVPRGRP00_ID As Long

    Public Overridable Property fldTBL_INVPRGRP00_ID() As Long
      Get
        Return pvTBL_INVPRGRP00_ID
      End Get
      Set(ByVal value As Long)
        pvTBL_INVPRGRP00_ID = value
        Me.NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
      End Set
    End Property
#End Region

#Region "fldARTPRICEGROUP"
    Private pvARTPRICEGROUP As Long

    Public Overridable Property fldARTPRICEGROUP() As Long
      Get
        Return pvARTPRICEGROUP
      End Get
      Set(ByVal value As Long)
        pvARTPRICEGROUP = value
        Me.NotifyPropertyChanged("fldARTPRICEGROUP")
      End Set
    End Property
#End Region

#Region "fldPERC"
    ''' <summary>
    ''' Decimal keeps its scale through a round trip: 12.50D is written as "12.50" and CDec reads it
    ''' back as 12.50.
    ''' </summary>
    Private pvPERC As Decimal

    Public Overridable Property fldPERC() As Decimal
      Get
        Return pvPERC
      End Get
      Set(ByVal value As Decimal)
        pvPERC = value
        Me.NotifyPropertyChanged("fldPERC")
      End Set
    End Property
#End Region

#Region "fldBASE"
    Private pvBASE As Integer

    Public Overridable Property fldBASE() As Integer
      Get
        Return pvBASE
      End Get
      Set(ByVal value As Integer)
        pvBASE = value
        Me.NotifyPropertyChanged("fldBASE")
      End Set
    End Property
#End Region

#Region "fldDummy_20"
    Private pvDummy_20 As String

    Public Overridable Property fldDummy_20() As String
      Get
        Return pvDummy_20
      End Get
      Set(ByVal value As String)
        pvDummy_20 = value
        Me.NotifyPropertyChanged("fldDummy_20")
      End Set
    End Property
#End Region

#End Region

#Region "Clear"

    ''' <summary>
    ''' Six assignments through the properties, so one Clear raises six change notifications.
    ''' </summary>
    Public Overrides Sub Clear()
      fldTBL_CATEG_ID = 0
      fldTBL_INVPRGRP00_ID = 0
      fldARTPRICEGROUP = 0
      fldPERC = 0D
      fldBASE = 0
      fldDummy_20 = System.String.Empty
    End Sub

#End Region

#Region "Clone"

    Public Overridable Function ShallowClone() As EXT.TINVPRCALExt
      ' Succeeds only when the runtime instance is a TINVPRCALExt or derives from it; otherwise
      ' DirectCast throws InvalidCastException.
      Return DirectCast(Me.MemberwiseClone(), EXT.TINVPRCALExt)
    End Function

    ''' <summary>
    ''' All six fields are value types or strings, so the copy shares nothing that can be changed
    ''' from the original.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TINVPRCALExt
      Dim objTINVPRCALExt As New EXT.TINVPRCALExt
      objTINVPRCALExt.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
      objTINVPRCALExt.fldTBL_INVPRGRP00_ID = Me.fldTBL_INVPRGRP00_ID
      objTINVPRCALExt.fldARTPRICEGROUP = Me.fldARTPRICEGROUP
      objTINVPRCALExt.fldPERC = Me.fldPERC
      objTINVPRCALExt.fldBASE = Me.fldBASE
      objTINVPRCALExt.fldDummy_20 = Me.fldDummy_20
      Return objTINVPRCALExt
    End Function

#End Region

#Region "Serialize"

    Public Overridable Function Serialize() As String
      Dim strResult As String = System.String.Empty
      strResult = strResult & fldTBL_CATEG_ID.ToString & "|@|"
      strResult = strResult & fldTBL_INVPRGRP00_ID.ToString & "|@|"
      strResult = strResult & fldARTPRICEGROUP.ToString & "|@|"
      ' Decimal.ToString uses the current culture's decimal mark. For example 12.5 is written
      ' "12.5" or "12,5", and CDec reads it back correctly only in a matching culture.
      strResult = strResult & fldPERC.ToString & "|@|"
      strResult = strResult & fldBASE.ToString & "|@|"
      strResult = strResult & fldDummy_20 & "|@|"
      ' The six fields always leave a trailing separator, so the last 3 characters can always be
      ' removed.
      strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Overridable Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVPRCALExt
      ' Six parts are required; fewer throws IndexOutOfRangeException after the fields before the
      ' missing part have already been set.
      Dim strArray() As String = Split(pString, "|@|")

      fldTBL_CATEG_ID = CLng(strArray(0))
      fldTBL_INVPRGRP00_ID = CLng(strArray(1))
      fldARTPRICEGROUP = CLng(strArray(2))
      ' CDec follows the current culture, so text written under a different decimal mark may fail
      ' to convert or convert to the wrong value.
      fldPERC = CDec(strArray(3))
      fldBASE = CInt(strArray(4))
      fldDummy_20 = strArray(5)
      Return Me
    End Function

#End Region

#Region "FillStruct"

    ''' <summary>
    ''' Copies the six values one to one into a new STRUCT.TINVPRCALStruct.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TINVPRCALStruct
      Dim objResult As New STRUCT.TINVPRCALStruct
      With objResult
        .fldTBL_CATEG_ID = fldTBL_CATEG_ID
        .fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        .fldARTPRICEGROUP = fldARTPRICEGROUP
        .fldPERC = fldPERC
        .fldBASE = fldBASE
        .fldDummy_20 = fldDummy_20
      End With
      Return objResult
    End Function

#End Region

#Region "FillType"

    ''' <summary>
    ''' Overwrites all six properties, raising one notification each.
    ''' </summary>
    Public Sub FillType(pTINVPRCALStruct As STRUCT.TINVPRCALStruct)
      With pTINVPRCALStruct
        fldTBL_CATEG_ID = .fldTBL_CATEG_ID
        fldTBL_INVPRGRP00_ID = .fldTBL_INVPRGRP00_ID
        fldARTPRICEGROUP = .fldARTPRICEGROUP
        fldPERC = .fldPERC
        fldBASE = .fldBASE
        fldDummy_20 = .fldDummy_20
      End With
    End Sub

#End Region

#Region "FillStructThrift"
    ''' <summary>
    ''' Late-bound, so the target only needs members with these six names; a missing member fails at
    ''' run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVPRCALStruct As Object)
      pTINVPRCALStruct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
      pTINVPRCALStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
      pTINVPRCALStruct.fldARTPRICEGROUP = fldARTPRICEGROUP
      pTINVPRCALStruct.fldPERC = fldPERC
      pTINVPRCALStruct.fldBASE = fldBASE
      pTINVPRCALStruct.fldDummy_20 = fldDummy_20
    End Sub
#End Region

#Region "FillTypeThrift"

    ''' <summary>
    ''' Each value is converted to the property's type on assignment. A value that cannot convert
    ''' throws after the earlier fields have already been changed.
    ''' </summary>
    Public Sub FillTypeThrift(pTINVPRCALStruct As Object)
      fldTBL_CATEG_ID = pTINVPRCALStruct.fldTBL_CATEG_ID
      fldTBL_INVPRGRP00_ID = pTINVPRCALStruct.fldTBL_INVPRGRP00_ID
      fldARTPRICEGROUP = pTINVPRCALStruct.fldARTPRICEGROUP
      fldPERC = pTINVPRCALStruct.fldPERC
      fldBASE = pTINVPRCALStruct.fldBASE
      fldDummy_20 = pTINVPRCALStruct.fldDummy_20
    End Sub
#End Region

  End Class

  ''' <summary>
  ''' Plain collection of TINVPRCALExt without change events, using the same "|#|" record separator
  ''' as the other collections.
  ''' </summary>
  <Serializable()> _
  Public Class TINVPRCALCollBase
    Inherits Collection(Of NorriNix.EXT.TINVPRCALExt)

#Region "Clone"

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing on one does not show in
    ''' the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of EXT.TINVPRCALExt)
      Dim objTINVPRCALCollExt As New EXT.TINVPRCALCollExt
      For Each objTINVPRCALExt As EXT.TINVPRCALExt In Me
        objTINVPRCALCollExt.Add(objTINVPRCALExt)
      Next
      Return objTINVPRCALCollExt
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TINVPRCALExt)
      Dim objTINVPRCALCollExt As New EXT.TINVPRCALCollExt
      Dim objTINVPRCALTmpExt As EXT.TINVPRCALExt
      For Each objTINVPRCALExt As EXT.TINVPRCALExt In Me
        objTINVPRCALTmpExt = New EXT.TINVPRCALExt
        objTINVPRCALTmpExt = objTINVPRCALExt.DeepClone()
        objTINVPRCALCollExt.Add(objTINVPRCALTmpExt)
      Next
      Return objTINVPRCALCollExt
    End Function

#End Region

#Region "Serialize"

    Public Function Serialize() As String
      Dim strResult As String = System.String.Empty
      Dim strTemp As String = System.String.Empty
      For Each objTINVPRCALExt As EXT.TINVPRCALExt In Me
        strTemp = objTINVPRCALExt.Serialize()
        strResult = strResult & strTemp & "|#|"
      Next
      ' Without this guard an empty collection would throw in Remove; with it, the method returns
      ' "".
      If strResult.Length > 3 Then strResult = strResult.Remove(strResult.Length - 3)
      Return strResult
    End Function

#End Region

#Region "Deserialize"

    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVPRCALCollExt
      ' Empty or Nothing input leaves the collection as it is; other input appends records to the
      ' existing items.
      If String.IsNullOrEmpty(pString) Then Return Me
      Dim strArray As String()
      strArray = Split(pString, "|#|")
      Dim objTINVPRCALExt As EXT.TINVPRCALExt
      For Each strItem As String In strArray
        objTINVPRCALExt = New EXT.TINVPRCALExt
        ' Each piece must carry all six "|@|"-separated fields, or the item's Deserialize throws
        ' and loading stops there.
        objTINVPRCALExt.Deserialize(strItem)
        Me.Add(objTINVPRCALExt)
      Next
      Return Me
    End Function

#End Region

  End Class

#End Region

End Namespace
