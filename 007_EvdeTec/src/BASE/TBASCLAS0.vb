' Provides the base classes for two tree-table row types and their list types. Each row keeps its
' columns in private fields behind properties, and every property set raises a change notification
' with that property's name. A row becomes flat text by joining its columns with "|@|", and a list
' joins row texts with "|#|". List Deserialize splits that text and builds one new EXT row per
' part, so the column order in Serialize and Deserialize must stay the same. DeepClone copies
' column by column into a new EXT object, ShallowClone copies references, and FillStruct/FillType
' move the same columns to and from a STRUCT counterpart. Methods that return Me cast it to the
' matching EXT type, so they work only on instances of that type.
Imports System.Collections.ObjectModel
Imports EvdeTec.EXT
Imports EvdeTec.STRUCT

Namespace BASE

#Region "Expanded Table Type"
   ''' <summary>
   ''' Row with five text columns. Every column change, including those made by Clear, DeepClone,
   ''' Deserialize and FillType, goes through the property setter. Listeners therefore get one
   ''' notification per column, in the order the code assigns them.
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREEH01Base
      Inherits WellaVan.GLBTypeBase

      ''' <summary>
      ''' Fields start as Nothing, which Serialize writes as empty text.
      ''' </summary>
      Private pvParentPointerTable As String
      Private pvParentPointerCd As String
      Private pvPointerTable As String
      Private pvPointerCd As String
      Private pvDummy20 As String
      ''' <summary>
      ''' Each setter stores the value before it notifies, so a handler that reads the property
      ''' during the notification already sees the new value.
      ''' </summary>
      Public Overridable Property fldParentPointerTable() As String
         Get
            Return pvParentPointerTable
         End Get
         Set(ByVal Value As String)
            pvParentPointerTable = Value
            Me.NotifyPropertyChanged("fldParentPointerTable")
         End Set
      End Property
      Public Overridable Property fldParentPointerCd() As String
         Get
            Return pvParentPointerCd
         End Get
         Set(ByVal Value As String)
            pvParentPointerCd = Value
            Me.NotifyPropertyChanged("fldParentPointerCd")
         End Set
      End Property
      Public Overridable Property fldPointerTable() As String
         Get
            Return pvPointerTable
         End Get
         Set(ByVal Value As String)
            pvPointerTable = Value
            Me.NotifyPropertyChanged("fldPointerTable")
         End Set
      End Property
      Public Overridable Property fldPointerCd() As String
         Get
            Return pvPointerCd
         End Get
         Set(ByVal Value As String)
            pvPointerCd = Value
            Me.NotifyPropertyChanged("fldPointerCd")
         End Set
      End Property
      Public Overridable Property fldDummy20() As String
         Get
            Return pvDummy20
         End Get
         Set(ByVal Value As String)
            pvDummy20 = Value
            Me.NotifyPropertyChanged("fldDummy20")
         End Set
      End Property


      ''' <summary>
      ''' Sets empty strings rather than Nothing; each assignment raises its own change
      ''' notification.
      ''' </summary>
      Public Overrides Sub Clear()
         Me.fldParentPointerTable = String.Empty
         Me.fldParentPointerCd = String.Empty
         Me.fldPointerTable = String.Empty
         Me.fldPointerCd = String.Empty
         Me.fldDummy20 = String.Empty

      End Sub


      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As TBASTreeh01Ext
         ' MemberwiseClone keeps the runtime type, so this cast succeeds only when the instance is
         ' a TBASTreeh01Ext or derives from it. The copy holds the same string references, but
         ' setting a column on either object later only reassigns that object's own field.
         Return CType(Me.MemberwiseClone(), TBASTreeh01Ext)
      End Function

      'Deep Cloning Method
      Public Overridable Function DeepClone() As TBASTreeh01Ext
         ' Only the five columns are copied, through their setters, into a newly constructed
         ' TBASTreeh01Ext. Anything else held in the base class keeps the new object's defaults
         ' rather than this object's values.
         Dim lvCloned As New TBASTreeh01Ext

         lvCloned.fldParentPointerTable = Me.fldParentPointerTable
         lvCloned.fldParentPointerCd = Me.fldParentPointerCd
         lvCloned.fldPointerTable = Me.fldPointerTable
         lvCloned.fldPointerCd = Me.fldPointerCd
         lvCloned.fldDummy20 = Me.fldDummy20

         Return lvCloned

      End Function

      ''' <summary>
      ''' Joins the five columns in declaration order with "|@|" and trims the final separator. For
      ''' example, columns A, B, C, D, E give "A|@|B|@|C|@|D|@|E", and five Nothing columns give
      ''' "|@||@||@||@|". A column whose text contains "|@|" or "|#|" splits into extra parts when
      ''' the text is read back.
      ''' </summary>
      Public Overridable Function Serialize() As String
         Dim lvSerialisation As String = String.Empty

         lvSerialisation += Me.fldParentPointerTable + "|@|"
         lvSerialisation += Me.fldParentPointerCd + "|@|"
         lvSerialisation += Me.fldPointerTable + "|@|"
         lvSerialisation += Me.fldPointerCd + "|@|"
         lvSerialisation += Me.fldDummy20 + "|@|"

         ' Five separators are always appended, so the text has at least 15 characters and
         ' removing the trailing three cannot fail.
         lvSerialisation = lvSerialisation.Remove(lvSerialisation.Length - 3)

         Return lvSerialisation
      End Function

      ''' <summary>
      ''' Overwrites this object's columns from text in Serialize's format and returns Me, not a
      ''' copy. Fewer than five parts throws IndexOutOfRangeException after the earlier columns are
      ''' already set, and parts beyond the fifth are ignored. Empty parts come back as
      ''' String.Empty, not Nothing.
      ''' </summary>
      Public Overridable Function Deserialize(ByVal pString As String) As TBASTreeh01Ext

         Dim larDetails() As String = Split(pString, "|@|")

         Me.fldParentPointerTable = larDetails(0)
         Me.fldParentPointerCd = larDetails(1)
         Me.fldPointerTable = larDetails(2)
         Me.fldPointerCd = larDetails(3)
         Me.fldDummy20 = larDetails(4)



         ' The cast requires this instance to be a TBASTreeh01Ext; the list Deserialize methods
         ' always call this on a new TBASTreeh01Ext.
         Return CType(Me, EvdeTec.EXT.TBASTreeh01Ext)
      End Function

      ''' <summary>
      ''' Copies the columns into a new struct in the same order as Serialize; FillType is the
      ''' reverse step.
      ''' </summary>
      Public Function FillStruct() As TBASTREEH01Struct

         Dim lvTBASTREEH01Struct As New TBASTREEH01Struct

         lvTBASTREEH01Struct.fldParentPointerTable = Me.fldParentPointerTable
         lvTBASTREEH01Struct.fldParentPointerCd = Me.fldParentPointerCd
         lvTBASTREEH01Struct.fldPointerTable = Me.fldPointerTable
         lvTBASTREEH01Struct.fldPointerCd = Me.fldPointerCd
         lvTBASTREEH01Struct.fldDummy20 = Me.fldDummy20

         Return lvTBASTREEH01Struct
      End Function

      ''' <summary>
      ''' Each column goes through its property, so five change notifications fire. Nothing values
      ''' in the struct stay Nothing, unlike a Deserialize round trip, which turns them into empty
      ''' strings.
      ''' </summary>
      Public Sub FillType(pTBASTREEH01Struct As TBASTREEH01Struct)

         Me.fldParentPointerTable = pTBASTREEH01Struct.fldParentPointerTable
         Me.fldParentPointerCd = pTBASTREEH01Struct.fldParentPointerCd
         Me.fldPointerTable = pTBASTREEH01Struct.fldPointerTable
         Me.fldPointerCd = pTBASTREEH01Struct.fldPointerCd
         Me.fldDummy20 = pTBASTREEH01Struct.fldDummy20

      End Sub
   End Class

#End Region

#Region "Normal Table Type"
   ''' <summary>
   ''' List of TBASTreeh01Ext rows with cloning and a text round trip. Its text is each row's
   ''' Serialize output joined with "|#|", which can be split apart again because the row format
   ''' itself only uses "|@|".
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREEH01CollBase
      Inherits Collection(Of TBASTreeh01Ext)

#Region "Clone"
      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As Collection(Of TBASTreeh01Ext)
         ' The new list holds the same row objects, so editing a row through either list changes
         ' it in both; only adding or removing rows is independent. The list is built as
         ' TBASTreeh01CollExt and returned as its Collection base type.
         Dim lvCloned As New TBASTreeh01CollExt
         For Each itm As TBASTreeh01Ext In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function

      'Deep Cloning Method
      Public Overridable Function DeepClone() As Collection(Of TBASTreeh01Ext)
         Dim lvCloned As New TBASTreeh01CollExt

         ' Each row is replaced by its own DeepClone, so rows in the copy are separate objects
         ' that start with the same column values.
         For Each itm As TBASTreeh01Ext In Me
            Dim lvNewTBASTREEH01 As New TBASTreeh01Ext
            lvNewTBASTREEH01 = itm.DeepClone
            lvCloned.Add(lvNewTBASTREEH01)
         Next
         Return lvCloned

      End Function

#End Region 'Clone

#Region "Serialization"

      ''' <summary>
      ''' For example, two rows "a1|@|...|@|a5" and "b1|@|...|@|b5" give
      ''' "a1|@|...|@|a5|#|b1|@|...|@|b5", and an empty list gives an empty string.
      ''' </summary>
      Public Function Serialize() As String
         Dim sglDetail As String = String.Empty
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASTreeh01Ext In Me
            sglDetail = sglEntry.Serialize
            sglMaster += sglDetail + "|#|"
         Next
         ' Only an empty list leaves three characters or fewer. A row with all-empty columns still
         ' serializes to 12 characters plus the separator, so it survives the round trip as its
         ' own row.
         If sglMaster.Length > 3 Then
            sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         End If
         Return sglMaster
      End Function

      ''' <summary>
      ''' Appends rows to this list rather than replacing its contents, so clear it first to load
      ''' afresh. Returns Me cast to TBASTreeh01CollExt, so the instance must be of that type.
      ''' </summary>
      Public Function Deserialize(ByVal pString As String) As TBASTreeh01CollExt
         ' Null or empty text adds no rows. Without this check, Split would yield one empty part,
         ' and the row Deserialize would fail on the missing columns.
         If String.IsNullOrEmpty(pString) Then Return CType(Me, TBASTreeh01CollExt)
         Dim larMasterDetails() As String = Split(pString, "|#|")
         Dim lvTBASTREEH01 As TBASTreeh01Ext
         For Each lvstrLINEmath As String In larMasterDetails

            ' Each part gets a new row, so no row object is shared with the list that produced the
            ' text.
            lvTBASTREEH01 = New TBASTreeh01Ext
            lvTBASTREEH01.Deserialize(lvstrLINEmath)
            Me.Add(lvTBASTREEH01)
         Next

         Return CType(Me, TBASTreeh01CollExt)
      End Function


#End Region 'Serialization

   End Class
#End Region


#Region "Observable Collection Type"
   ''' <summary>
   ''' Same cloning and text format as TBASTREEH01CollBase, but as an ObservableCollection each Add
   ''' raises CollectionChanged, so Deserialize and both clones notify once per row added.
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREEH01CollObsBase
      Inherits ObservableCollection(Of TBASTreeh01Ext)

#Region "Clone"
      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As ObservableCollection(Of TBASTreeh01Ext)
         ' Rows are shared with the source list; only the new list raises CollectionChanged for
         ' these adds.
         Dim lvCloned As New TBASTreeh01CollObsExt
         For Each itm As TBASTreeh01Ext In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function

      'Deep Cloning Method
      Public Overridable Function DeepClone() As ObservableCollection(Of TBASTreeh01Ext)
         Dim lvCloned As New TBASTreeh01CollObsExt

         For Each itm As TBASTreeh01Ext In Me
            Dim lvNewTBASTREEH01 As New TBASTreeh01Ext
            lvNewTBASTREEH01 = itm.DeepClone
            lvCloned.Add(lvNewTBASTREEH01)
         Next
         Return lvCloned

      End Function
#End Region 'Clone

#Region "Serialization"
      Public Function Serialize() As String
         Dim sglDetail As String = String.Empty
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASTreeh01Ext In Me
            sglDetail = sglEntry.Serialize
            sglMaster += sglDetail + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      Public Function Deserialize(ByVal pString As String) As TBASTreeh01CollObsExt
         ' Like the plain list, this appends to existing rows; returns Me cast to
         ' TBASTreeh01CollObsExt.
         If String.IsNullOrEmpty(pString) Then Return CType(Me, TBASTreeh01CollObsExt)
         Dim larMasterDetails() As String = Split(pString, "|#|")
         Dim lvTBASTREEH01 As TBASTreeh01Ext
         For Each lvstrLINEmath As String In larMasterDetails

            lvTBASTREEH01 = New TBASTreeh01Ext
            lvTBASTREEH01.Deserialize(lvstrLINEmath)
            Me.Add(lvTBASTREEH01)
         Next

         Return CType(Me, TBASTreeh01CollObsExt)

      End Function


#End Region 'Serialization

   End Class
#End Region

#Region "Skeleton Classes"
   ''' <summary>
   ''' Skeleton row with the same five text columns as TBASTREEH01Base. It has non-overridable
   ''' properties, no Serializable attribute, and no text, struct or deep-copy methods.
   ''' </summary>
   Public Class TBASTreehBase
      Inherits WellaVan.GLBTypeBase


      Private pvParentPointerTable As String
      Private pvParentPointerCd As String
      Private pvPointerTable As String
      Private pvPointerCd As String
      Private pvDummy20 As String
      Public Property fldParentPointerTable() As String
         Get
            Return pvParentPointerTable
         End Get
         Set(ByVal Value As String)
            pvParentPointerTable = Value
            Me.NotifyPropertyChanged("fldParentPointerTable")
         End Set
      End Property
      Public Property fldParentPointerCd() As String
         Get
            Return pvParentPointerCd
         End Get
         Set(ByVal Value As String)
            pvParentPointerCd = Value
            Me.NotifyPropertyChanged("fldParentPointerCd")
         End Set
      End Property
      Public Property fldPointerTable() As String
         Get
            Return pvPointerTable
         End Get
         Set(ByVal Value As String)
            pvPointerTable = Value
            Me.NotifyPropertyChanged("fldPointerTable")
         End Set
      End Property
      Public Property fldPointerCd() As String
         Get
            Return pvPointerCd
         End Get
         Set(ByVal Value As String)
            pvPointerCd = Value
            Me.NotifyPropertyChanged("fldPointerCd")
         End Set
      End Property
      Public Property fldDummy20() As String
         Get
            Return pvDummy20
         End Get
         Set(ByVal Value As String)
            pvDummy20 = Value
            Me.NotifyPropertyChanged("fldDummy20")
         End Set
      End Property


      ''' <summary>
      ''' Resets every column to an empty string; each assignment raises its own notification.
      ''' </summary>
      Public Overrides Sub Clear()
         Me.fldParentPointerTable = String.Empty
         Me.fldParentPointerCd = String.Empty
         Me.fldPointerTable = String.Empty
         Me.fldPointerCd = String.Empty
         Me.fldDummy20 = String.Empty

      End Sub


      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As TBASTreehExt
         ' Works only when the instance is a TBASTreehExt. The copy shares every field reference,
         ' including fields inherited from the base class.
         Return CType(Me.MemberwiseClone(), TBASTreehExt)
      End Function

   End Class



   '************************************************************************************************
   '* Collection Class - This is where you add your result map etc.
   '************************************************************************************************
   Public Class TBASTreehCollBase
      Inherits Collection(Of TBASTreehExt)

      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As Collection(Of TBASTreehExt)
         ' No deep clone exists for this list, so its only copy shares the row objects with the
         ' source list.
         Dim lvCloned As New TBASTreehCollExt
         For Each itm As TBASTreehExt In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function

   End Class

   ''' <summary>
   ''' Observable form of the skeleton list; its shallow clone raises CollectionChanged on the new
   ''' list once per row.
   ''' </summary>
   Public Class TBASTreehCollObsBase
      Inherits ObservableCollection(Of TBASTreehExt)

      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As ObservableCollection(Of TBASTreehExt)
         Dim lvCloned As New TBASTreehCollObsExt
         For Each itm As TBASTreehExt In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function

   End Class

#End Region


#Region "TBASTreet00"


   ''' <summary>
   ''' Tree node row. The Long fields start at 0 and the string fields start as Nothing, which
   ''' Serialize writes as empty text.
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREET00Base
      Inherits WellaVan.GLBTypeBase


      ''' <summary>
      ''' fldId, fldParentId, fldPointerId and fldSortNr are Long and all other columns are strings.
      ''' The four Long values travel as decimal text in the serialized form and must parse back as
      ''' Long.
      ''' </summary>
      Private pvId As Long
      Private pvParentId As Long
      Private pvPointerTable As String
      Private pvPointerCd As String
      Private pvPointerId As Long
      Private pvSortNr As Long
      Private pvDisplay1 As String
      Private pvDisplay2 As String
      Private pvDisplay3 As String
      Private pvDisplay4 As String
      Private pvDisplay5 As String
      Private pvSystemIndicator As String
      Private pvDummy20 As String
      Public Overridable Property fldId() As Long
         Get
            Return pvId
         End Get
         Set(ByVal Value As Long)
            pvId = Value
            Me.NotifyPropertyChanged("fldId")
         End Set
      End Property
      Public Overridable Property fldParentId() As Long
         Get
            Return pvParentId
         End Get
         Set(ByVal Value As Long)
            pvParentId = Value
            Me.NotifyPropertyChanged("fldParentId")
         End Set
      End Property
      Public Overridable Property fldPointerTable() As String
         Get
            Return pvPointerTable
         End Get
         Set(ByVal Value As String)
            pvPointerTable = Value
            Me.NotifyPropertyChanged("fldPointerTable")
         End Set
      End Property
      Public Overridable Property fldPointerCd() As String
         Get
            Return pvPointerCd
         End Get
         Set(ByVal Value As String)
            pvPointerCd = Value
            Me.NotifyPropertyChanged("fldPointerCd")
         End Set
      End Property
      Public Overridable Property fldPointerId() As Long
         Get
            Return pvPointerId
         End Get
         Set(ByVal Value As Long)
            pvPointerId = Value
            Me.NotifyPropertyChanged("fldPointerId")
         End Set
      End Property
      Public Overridable Property fldSortNr() As Long
         Get
            Return pvSortNr
         End Get
         Set(ByVal Value As Long)
            pvSortNr = Value
            Me.NotifyPropertyChanged("fldSortNr")
         End Set
      End Property
      Public Overridable Property fldDisplay1() As String
         Get
            Return pvDisplay1
         End Get
         Set(ByVal Value As String)
            pvDisplay1 = Value
            Me.NotifyPropertyChanged("fldDisplay1")
         End Set
      End Property
      Public Overridable Property fldDisplay2() As String
         Get
            Return pvDisplay2
         End Get
         Set(ByVal Value As String)
            pvDisplay2 = Value
            Me.NotifyPropertyChanged("fldDisplay2")
         End Set
      End Property
      Public Overridable Property fldDisplay3() As String
         Get
            Return pvDisplay3
         End Get
         Set(ByVal Value As String)
            pvDisplay3 = Value
            Me.NotifyPropertyChanged("fldDisplay3")
         End Set
      End Property
      Public Overridable Property fldDisplay4() As String
         Get
            Return pvDisplay4
         End Get
         Set(ByVal Value As String)
            pvDisplay4 = Value
            Me.NotifyPropertyChanged("fldDisplay4")
         End Set
      End Property
      Public Overridable Property fldDisplay5() As String
         Get
            Return pvDisplay5
         End Get
         Set(ByVal Value As String)
            pvDisplay5 = Value
            Me.NotifyPropertyChanged("fldDisplay5")
         End Set
      End Property
      Public Overridable Property fldSystemIndicator() As String
         Get
            Return pvSystemIndicator
         End Get
         Set(ByVal Value As String)
            pvSystemIndicator = Value
            Me.NotifyPropertyChanged("fldSystemIndicator")
         End Set
      End Property
      Public Overridable Property fldDummy20() As String
         Get
            Return pvDummy20
         End Get
         Set(ByVal Value As String)
            pvDummy20 = Value
            Me.NotifyPropertyChanged("fldDummy20")
         End Set
      End Property


      ''' <summary>
      ''' Numbers reset to 0 and strings to empty strings.
      ''' </summary>
      Public Overrides Sub Clear()
         Me.fldId = 0
         Me.fldParentId = 0
         Me.fldPointerTable = String.Empty
         Me.fldPointerCd = String.Empty
         Me.fldPointerId = 0
         Me.fldSortNr = 0
         Me.fldDisplay1 = String.Empty
         Me.fldDisplay2 = String.Empty
         Me.fldDisplay3 = String.Empty
         Me.fldDisplay4 = String.Empty
         Me.fldDisplay5 = String.Empty
         Me.fldSystemIndicator = String.Empty
         Me.fldDummy20 = String.Empty

      End Sub


      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As TBASTreet00Ext
         ' Same rule as the other shallow clones: the instance must be a TBASTreet00Ext.
         Return CType(Me.MemberwiseClone(), TBASTreet00Ext)
      End Function

      'Deep Cloning Method
      Public Overridable Function DeepClone() As TBASTreet00Ext
         ' Copies the thirteen columns through their setters into a new TBASTreet00Ext. Long
         ' values copy by value and strings are immutable, so later sets on either row leave the
         ' other unchanged.
         Dim lvCloned As New TBASTreet00Ext

         lvCloned.fldId = Me.fldId
         lvCloned.fldParentId = Me.fldParentId
         lvCloned.fldPointerTable = Me.fldPointerTable
         lvCloned.fldPointerCd = Me.fldPointerCd
         lvCloned.fldPointerId = Me.fldPointerId
         lvCloned.fldSortNr = Me.fldSortNr
         lvCloned.fldDisplay1 = Me.fldDisplay1
         lvCloned.fldDisplay2 = Me.fldDisplay2
         lvCloned.fldDisplay3 = Me.fldDisplay3
         lvCloned.fldDisplay4 = Me.fldDisplay4
         lvCloned.fldDisplay5 = Me.fldDisplay5
         lvCloned.fldSystemIndicator = Me.fldSystemIndicator
         lvCloned.fldDummy20 = Me.fldDummy20

         Return lvCloned

      End Function

      ''' <summary>
      ''' Writes the thirteen columns in a fixed order, turning the Long columns into text with
      ''' ToString. For example, fldId 5, fldParentId 1, the other numbers 0 and all strings Nothing
      ''' give "5|@|1|@||@||@|0|@|0|@||@||@||@||@||@||@|".
      ''' </summary>
      Public Overridable Function Serialize() As String
         Dim lvSerialisation As String = String.Empty

         lvSerialisation += Me.fldId.ToString + "|@|"
         lvSerialisation += Me.fldParentId.ToString + "|@|"
         lvSerialisation += Me.fldPointerTable + "|@|"
         lvSerialisation += Me.fldPointerCd + "|@|"
         lvSerialisation += Me.fldPointerId.ToString + "|@|"
         lvSerialisation += Me.fldSortNr.ToString + "|@|"
         lvSerialisation += Me.fldDisplay1 + "|@|"
         lvSerialisation += Me.fldDisplay2 + "|@|"
         lvSerialisation += Me.fldDisplay3 + "|@|"
         lvSerialisation += Me.fldDisplay4 + "|@|"
         lvSerialisation += Me.fldDisplay5 + "|@|"
         lvSerialisation += Me.fldSystemIndicator + "|@|"
         lvSerialisation += Me.fldDummy20 + "|@|"

         ' Thirteen separators are always appended, so trimming the trailing three cannot fail.
         lvSerialisation = lvSerialisation.Remove(lvSerialisation.Length - 3)

         Return lvSerialisation
      End Function

      ''' <summary>
      ''' Reads the thirteen parts in Serialize's order and overwrites this row. Parts 0, 1, 4 and 5
      ''' go through CType to Long, so empty or non-numeric text there throws and leaves the earlier
      ''' columns already set. Fewer than thirteen parts throws IndexOutOfRangeException.
      ''' </summary>
      Public Overridable Function Deserialize(ByVal pString As String) As TBASTreet00Ext

         Dim larDetails() As String = Split(pString, "|@|")

         Me.fldId = CType(larDetails(0), Long)
         Me.fldParentId = CType(larDetails(1), Long)
         Me.fldPointerTable = larDetails(2)
         Me.fldPointerCd = larDetails(3)
         Me.fldPointerId = CType(larDetails(4), Long)
         Me.fldSortNr = CType(larDetails(5), Long)
         Me.fldDisplay1 = larDetails(6)
         Me.fldDisplay2 = larDetails(7)
         Me.fldDisplay3 = larDetails(8)
         Me.fldDisplay4 = larDetails(9)
         Me.fldDisplay5 = larDetails(10)
         Me.fldSystemIndicator = larDetails(11)
         Me.fldDummy20 = larDetails(12)



         Return CType(Me, EvdeTec.EXT.TBASTreet00Ext)
      End Function

      ''' <summary>
      ''' Same column order as Serialize; FillType copies the values back.
      ''' </summary>
      Public Function FillStruct() As TBASTREET00Struct

         Dim lvTBASTREET00Struct As New TBASTREET00Struct

         lvTBASTREET00Struct.fldId = Me.fldId
         lvTBASTREET00Struct.fldParentId = Me.fldParentId
         lvTBASTREET00Struct.fldPointerTable = Me.fldPointerTable
         lvTBASTREET00Struct.fldPointerCd = Me.fldPointerCd
         lvTBASTREET00Struct.fldPointerId = Me.fldPointerId
         lvTBASTREET00Struct.fldSortNr = Me.fldSortNr
         lvTBASTREET00Struct.fldDisplay1 = Me.fldDisplay1
         lvTBASTREET00Struct.fldDisplay2 = Me.fldDisplay2
         lvTBASTREET00Struct.fldDisplay3 = Me.fldDisplay3
         lvTBASTREET00Struct.fldDisplay4 = Me.fldDisplay4
         lvTBASTREET00Struct.fldDisplay5 = Me.fldDisplay5
         lvTBASTREET00Struct.fldSystemIndicator = Me.fldSystemIndicator
         lvTBASTREET00Struct.fldDummy20 = Me.fldDummy20

         Return lvTBASTREET00Struct
      End Function

      ''' <summary>
      ''' Thirteen setters run, so thirteen change notifications fire on this row.
      ''' </summary>
      Public Sub FillType(pTBASTREET00Struct As TBASTREET00Struct)

         Me.fldId = pTBASTREET00Struct.fldId
         Me.fldParentId = pTBASTREET00Struct.fldParentId
         Me.fldPointerTable = pTBASTREET00Struct.fldPointerTable
         Me.fldPointerCd = pTBASTREET00Struct.fldPointerCd
         Me.fldPointerId = pTBASTREET00Struct.fldPointerId
         Me.fldSortNr = pTBASTREET00Struct.fldSortNr
         Me.fldDisplay1 = pTBASTREET00Struct.fldDisplay1
         Me.fldDisplay2 = pTBASTREET00Struct.fldDisplay2
         Me.fldDisplay3 = pTBASTREET00Struct.fldDisplay3
         Me.fldDisplay4 = pTBASTREET00Struct.fldDisplay4
         Me.fldDisplay5 = pTBASTREET00Struct.fldDisplay5
         Me.fldSystemIndicator = pTBASTREET00Struct.fldSystemIndicator
         Me.fldDummy20 = pTBASTREET00Struct.fldDummy20

      End Sub
   End Class

   ''' <summary>
   ''' Plain list of TBASTreet00Ext rows that uses the same "|#|" row separator as the TBASTREEH01
   ''' lists.
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREET00CollBase
      Inherits Collection(Of TBASTreet00Ext)

      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As Collection(Of TBASTreet00Ext)
         ' Shares the row objects with the source list.
         Dim lvCloned As New TBASTreet00CollExt
         For Each itm As TBASTreet00Ext In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function
      'Deep Cloning Method
      Public Overridable Function DeepClone() As Collection(Of TBASTreet00Ext)
         Dim lvCloned As New TBASTreet00CollExt

         ' Each row is copied by its own DeepClone, so the two lists share no rows.
         For Each itm As TBASTreet00Ext In Me
            Dim lvNewTBASTREET00 As New TBASTreet00Ext
            lvNewTBASTREET00 = itm.DeepClone
            lvCloned.Add(lvNewTBASTREET00)
         Next
         Return lvCloned

      End Function


      ''' <summary>
      ''' An empty list gives an empty string; otherwise the row texts are joined by "|#|" and the
      ''' trailing separator is trimmed.
      ''' </summary>
      Public Function Serialize() As String
         Dim sglDetail As String = String.Empty
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASTreet00Ext In Me
            sglDetail = sglEntry.Serialize
            sglMaster += sglDetail + "|#|"
         Next
         If sglMaster.Length > 3 Then
            sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         End If
         Return sglMaster
      End Function

      ''' <summary>
      ''' Appends to the existing rows. Each part must hold thirteen "|@|"-separated columns with
      ''' numeric text in the Long positions. Otherwise the row Deserialize throws partway, and the
      ''' rows added before it stay in the list.
      ''' </summary>
      Public Function Deserialize(ByVal pString As String) As TBASTreet00CollExt
         If String.IsNullOrEmpty(pString) Then Return CType(Me, TBASTreet00CollExt)
         Dim larMasterDetails() As String = Split(pString, "|#|")
         Dim lvTBASTREET00 As TBASTreet00Ext
         For Each lvstrLINEmath As String In larMasterDetails

            lvTBASTREET00 = New TBASTreet00Ext
            lvTBASTREET00.Deserialize(lvstrLINEmath)
            Me.Add(lvTBASTREET00)
         Next

         Return CType(Me, TBASTreet00CollExt)
      End Function


   End Class

   ''' <summary>
   ''' Observable list of TBASTreet00Ext rows that behaves like TBASTREET00CollBase, plus one
   ''' CollectionChanged event per row added.
   ''' </summary>
   <Serializable()> _
   Public Class TBASTREET00CollObsBase
      Inherits ObservableCollection(Of TBASTreet00Ext)

      'Shallow Cloning Method - Reference Types will be the same
      Public Overridable Function ShallowClone() As ObservableCollection(Of TBASTreet00Ext)
         Dim lvCloned As New TBASTreet00CollObsExt
         For Each itm As TBASTreet00Ext In Me
            lvCloned.Add(itm)
         Next
         Return lvCloned
      End Function


      'Deep Cloning Method
      Public Overridable Function DeepClone() As ObservableCollection(Of TBASTreet00Ext)
         Dim lvCloned As New TBASTreet00CollObsExt

         For Each itm As TBASTreet00Ext In Me
            Dim lvNewTBASTREET00 As New TBASTreet00Ext
            lvNewTBASTREET00 = itm.DeepClone
            lvCloned.Add(lvNewTBASTREET00)
         Next
         Return lvCloned

      End Function


      Public Function Serialize() As String
         Dim sglDetail As String = String.Empty
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASTreet00Ext In Me
            sglDetail = sglEntry.Serialize
            sglMaster += sglDetail + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      ''' <summary>
      ''' As in the plain list, a bad part throws after the earlier rows have been added and their
      ''' CollectionChanged events raised.
      ''' </summary>
      Public Function Deserialize(ByVal pString As String) As TBASTreet00CollObsExt
         If String.IsNullOrEmpty(pString) Then Return CType(Me, TBASTreet00CollObsExt)
         Dim larMasterDetails() As String = Split(pString, "|#|")
         Dim lvTBASTREET00 As TBASTreet00Ext
         For Each lvstrLINEmath As String In larMasterDetails

            lvTBASTREET00 = New TBASTreet00Ext
            lvTBASTREET00.Deserialize(lvstrLINEmath)
            Me.Add(lvTBASTREET00)
         Next

         Return CType(Me, TBASTreet00CollObsExt)
      End Function


   End Class
#End Region


End Namespace
