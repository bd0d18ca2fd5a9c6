' Defines base record types for two kinds of row, plus list and observable-list containers for one
' of them. One record links a pointer table, code and id to a property-group id, and the other
' holds a property group's id, texts and a Short flag set. Each record can be held in three forms
' besides its properties: delimited text written by Serialize and read back by Deserialize, a
' STRUCT value filled by FillStruct and read by FillType, and any late-bound object filled by the
' Thrift methods. Fields are separated by |@| and collection members by |#|, so Serialize and
' Deserialize must keep the same field order. The clone and deserialize methods create or cast to
' EXT types, and those casts succeed only when the runtime instance is of that EXT type.
Option Explicit On
Option Compare Binary
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE

  ''' <summary>
  ''' Assigns one property group (fldPRPGR_ID) to a row identified by pointer table, code and id.
  ''' Serialize writes a string field that is Nothing as empty text.
  ''' </summary>
  <Serializable()> _
  Public Class TPRPPRPASBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' Backing fields. Every change goes through the matching property, so Clear, Deserialize and
    ''' the Fill methods each call NotifyPropertyChanged once per field, using the property's own
    ''' name.
    ''' </summary>
    Private pvPointerTable As String                                'LeftKey
    Private pvPointerCd As String                                   'LeftKey
    Private pvPointerId As Long                                     'LeftKey
    Private pvPRPGR_ID As Long                                      'RightKey
    Private pvDummy200 As String                                    'Dummy

    Public Sub New()

    End Sub

    Public Overridable Property fldPointerTable() As String
      Get
        Return pvPointerTable
      End Get
      Set(value As String)
        pvPointerTable = value
        MyBase.NotifyPropertyChanged("fldPointerTable")
      End Set
    End Property
    Public Overridable Property fldPointerCd() As String
      Get
        Return pvPointerCd
      End Get
      Set(value As String)
        pvPointerCd = value
        MyBase.NotifyPropertyChanged("fldPointerCd")
      End Set
    End Property
    Public Overridable Property fldPointerId() As Long
      Get
        Return pvPointerId
      End Get
      Set(value As Long)
        pvPointerId = value
        MyBase.NotifyPropertyChanged("fldPointerId")
      End Set
    End Property
    Public Overridable Property fldPRPGR_ID() As Long
      Get
        Return pvPRPGR_ID
      End Get
      Set(value As Long)
        pvPRPGR_ID = value
        MyBase.NotifyPropertyChanged("fldPRPGR_ID")
      End Set
    End Property
    Public Overridable Property fldDummy200() As String
      Get
        Return pvDummy200
      End Get
      Set(value As String)
        pvDummy200 = value
        MyBase.NotifyPropertyChanged("fldDummy200")
      End Set
    End Property

    ''' <summary>
    ''' Resets strings to String.Empty rather than Nothing and numbers to 0. This raises five change
    ''' notifications, one per field.
    ''' </summary>
    Public Overrides Sub Clear()

      fldPointerTable = String.Empty
      fldPointerCd = String.Empty
      fldPointerId = 0
      fldPRPGR_ID = 0
      fldDummy200 = String.Empty

    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every instance field of the runtime type, including base-class and
    ''' EXT fields. The cast throws InvalidCastException if this instance is not an
    ''' EXT.TPRPPrpasExt.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As EXT.TPRPPrpasExt
      Return CType(MyBase.MemberwiseClone(), EXT.TPRPPrpasExt)
    End Function

    ''' <summary>
    ''' Builds a fresh EXT instance through its setters and copies only these five fields. Unlike
    ''' ShallowClone, any other state on the base or derived type comes from the constructor, not
    ''' from this object.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As EXT.TPRPPrpasExt
      Dim vClone As New EXT.TPRPPrpasExt
      vClone.fldPointerTable = Me.fldPointerTable
      vClone.fldPointerCd = Me.fldPointerCd
      vClone.fldPointerId = Me.fldPointerId
      vClone.fldPRPGR_ID = Me.fldPRPGR_ID
      vClone.fldDummy200 = Me.fldDummy200
      Return vClone
    End Function

    ''' <summary>
    ''' Example: table "ORD", code "A", id 5, group 7 and an empty fldDummy200 give
    ''' "ORD|@|A|@|5|@|7|@|". The trailing empty field leaves one separator at the end, and
    ''' splitting that text still yields five parts. The format round-trips only while no string
    ''' field contains |@| or |#|.
    ''' </summary>
    Public Overridable Function Serialize() As String
      Dim vSerialized As String = String.Empty
      vSerialized = String.Concat(vSerialized, Me.fldPointerTable, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldPointerCd, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldPointerId.ToString, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldPRPGR_ID.ToString, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldDummy200, "|@|")
      ' Drops only the final three-character separator added after the last field.
      vSerialized = vSerialized.Remove(vSerialized.Length - 3)
      Return vSerialized

    End Function

    ''' <summary>
    ''' Overwrites this instance in place and returns it. Index positions 0 to 4 must match the
    ''' concatenation order in Serialize. Fewer than five parts raises an index error.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TPRPPrpasExt
      Dim vSplit() As String = Split(pString, "|@|")
      Me.fldPointerTable = vSplit(0)
      Me.fldPointerCd = vSplit(1)
      ' CLng fails on empty or non-numeric text, by which point fldPointerTable and fldPointerCd
      ' have already been replaced.
      Me.fldPointerId = CLng(vSplit(2))
      Me.fldPRPGR_ID = CLng(vSplit(3))
      Me.fldDummy200 = vSplit(4)
      Return CType(Me, EXT.TPRPPrpasExt)
    End Function

    ''' <summary>
    ''' Copies the five fields into a new STRUCT value so the data can be passed without the
    ''' change-notifying type.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TPRPPRPASStruct
      Dim vTPRPPRPASStruct As New STRUCT.TPRPPRPASStruct


      vTPRPPRPASStruct.fldPointerTable = Me.fldPointerTable
      vTPRPPRPASStruct.fldPointerCd = Me.fldPointerCd
      vTPRPPRPASStruct.fldPointerId = Me.fldPointerId
      vTPRPPRPASStruct.fldPRPGR_ID = Me.fldPRPGR_ID
      vTPRPPRPASStruct.fldDummy200 = Me.fldDummy200

      Return vTPRPPRPASStruct
    End Function
    ''' <summary>
    ''' Reverse of FillStruct. Every field is overwritten, including strings that are Nothing in the
    ''' struct.
    ''' </summary>
    Public Sub FillType(ByVal pTPRPPRPASStruct As STRUCT.TPRPPRPASStruct)

      Me.fldPointerTable = pTPRPPRPASStruct.fldPointerTable
      Me.fldPointerCd = pTPRPPRPASStruct.fldPointerCd
      Me.fldPointerId = pTPRPPRPASStruct.fldPointerId
      Me.fldPRPGR_ID = pTPRPPRPASStruct.fldPRPGR_ID
      Me.fldDummy200 = pTPRPPRPASStruct.fldDummy200

    End Sub

    'This will fill Thrift Structure with Type data
    Public Sub FillStructThrift(ByRef pTPRPPRPASStruct As Object)
      ' The parameter is Object, so each member is resolved at run time. A target lacking one of
      ' these fldXxx members fails only when that line runs, after the earlier fields are already
      ' set.
      pTPRPPRPASStruct.fldPointerTable = Me.fldPointerTable
      pTPRPPRPASStruct.fldPointerCd = Me.fldPointerCd
      pTPRPPRPASStruct.fldPointerId = Me.fldPointerId
      pTPRPPRPASStruct.fldPRPGR_ID = Me.fldPRPGR_ID
      pTPRPPRPASStruct.fldDummy200 = Me.fldDummy200
    End Sub
    'This will fill Thirft Type with Structure data
    Public Sub FillTypeThrift(pTPRPPRPASStruct As Object)

      ' Late-bound reads whose values are converted to each property's type. A value that cannot
      ' convert to Long fails at that point, and the fields set before it keep their new values.
      Me.fldPointerTable = pTPRPPRPASStruct.fldPointerTable
      Me.fldPointerCd = pTPRPPRPASStruct.fldPointerCd
      Me.fldPointerId = pTPRPPRPASStruct.fldPointerId
      Me.fldPRPGR_ID = pTPRPPRPASStruct.fldPRPGR_ID
      Me.fldDummy200 = pTPRPPRPASStruct.fldDummy200

    End Sub


  End Class

  ''' <summary>
  ''' Ordered list of assignment records. Its clone and text methods apply the single-record methods
  ''' to each member in list order.
  ''' </summary>
  <Serializable()> _
   Public Class TPRPPRPASCollBase
    Inherits Collection(Of EXT.TPRPPrpasExt)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The new collection holds the same item references, so editing an item through either list
    ''' changes both.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As Collection(Of EXT.TPRPPrpasExt)
      Dim vClone As New EXT.TPRPPrpasCollExt
      For Each vItem As EXT.TPRPPrpasExt In Me
        vClone.Add(vItem)
      Next
      Return vClone
    End Function
    ''' <summary>
    ''' Each member is replaced by its own DeepClone, so the copy shares no items with this list.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As Collection(Of EXT.TPRPPrpasExt)
      Dim vClone As New EXT.TPRPPrpasCollExt
      Dim vItem As EXT.TPRPPrpasExt
      For Each vItem In Me
        Dim vAddItem As New EXT.TPRPPrpasExt
        vAddItem = vItem.DeepClone
        vClone.Add(vAddItem)
      Next
      Return vClone
    End Function
    Public Function Serialize() As String
      Dim vSerialized As String = String.Empty
      Dim vSerMember As String = String.Empty
      Dim vItem As EXT.TPRPPrpasExt
      For Each vItem In Me
        vSerMember = vItem.Serialize
        vSerialized = String.Concat(vSerialized, vSerMember, "|#|")
      Next
      ' The length check keeps an empty list as "" instead of calling Remove with a negative
      ' length. A non-empty list always exceeds three characters because each member holds at
      ' least four |@| separators.
      If vSerialized.Length > 3 Then vSerialized = vSerialized.Remove(vSerialized.Length - 3)
      Return vSerialized
    End Function

    ''' <summary>
    ''' Appends the parsed records to the existing contents without clearing them first. Calling
    ''' this twice on the same list therefore doubles the data.
    ''' </summary>
    Public Function Deserialize(pString As String) As EXT.TPRPPrpasCollExt
      Dim vCollSplit() As String = Split(pString, "|#|")
      Dim vItem As EXT.TPRPPrpasExt
      For Each vSerMember In vCollSplit
        ' Empty segments are skipped, so an empty input string adds nothing.
        If vSerMember.Length = 0 Then Continue For
        vItem = New EXT.TPRPPrpasExt
        vItem.Deserialize(vSerMember)
        Me.Add(vItem)
      Next
      Return CType(Me, EXT.TPRPPrpasCollExt)
    End Function

  End Class

  ''' <summary>
  ''' Observable counterpart of the list above with the same clone and text behaviour. Each Add
  ''' raises CollectionChanged, so bound views see every member arrive one at a time.
  ''' </summary>
  <Serializable()> _
  Public Class TPRPPRPASCollObsBase
    Inherits ObservableCollection(Of EXT.TPRPPrpasExt)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The new list shares item references with this one, as in the plain list version.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As ObservableCollection(Of EXT.TPRPPrpasExt)
      Dim vClone As New EXT.TPRPPrpasCollObsExt
      For Each vItem As EXT.TPRPPrpasExt In Me
        vClone.Add(vItem)
      Next
      Return vClone
    End Function

    Public Overridable Overloads Function DeepClone() As ObservableCollection(Of EXT.TPRPPrpasExt)
      Dim vClone As New EXT.TPRPPrpasCollObsExt
      Dim vItem As EXT.TPRPPrpasExt
      For Each vItem In Me
        Dim vAddItem As New EXT.TPRPPrpasExt
        vAddItem = vItem.DeepClone
        vClone.Add(vAddItem)
      Next
      Return vClone
    End Function

    Public Function Serialize() As String
      Dim vSerialized As String = String.Empty
      Dim vSerMember As String = String.Empty
      Dim vItem As EXT.TPRPPrpasExt
      For Each vItem In Me
        vSerMember = vItem.Serialize
        vSerialized = String.Concat(vSerialized, vSerMember, "|#|")
      Next
      If vSerialized.Length > 3 Then vSerialized = vSerialized.Remove(vSerialized.Length - 3)
      Return vSerialized
    End Function

    ''' <summary>
    ''' Appends to the current contents just like the plain list. Every member added raises its own
    ''' CollectionChanged notification.
    ''' </summary>
    Public Function Deserialize(pString As String) As EXT.TPRPPrpasCollObsExt
      Dim vCollSplit() As String = Split(pString, "|#|")
      Dim vItem As EXT.TPRPPrpasExt

      For Each vSerMember In vCollSplit
        If vSerMember.Length = 0 Then Continue For
        vItem = New EXT.TPRPPrpasExt
        vItem.Deserialize(vSerMember)
        Me.Add(vItem)
      Next
      Return CType(Me, EXT.TPRPPrpasCollObsExt)
    End Function

  End Class

  ''' <summary>
  ''' Property-group record. Serialize writes a Nothing string field as empty text here too.
  ''' </summary>
  <Serializable()> _
  Public Class TPRPPRPGRBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' Six backing fields, each written only through its notifying property.
    ''' </summary>
    Private pvId As Long
    Private pvName As String
    Private pvDescription As String
    Private pvStateCd As String
    Private pvFlagset1 As Short
    Private pvDummy_198 As String

    Public Sub New()

    End Sub

    Public Overridable Property fldId() As Long
      Get
        Return pvId
      End Get
      Set(value As Long)
        pvId = value
        MyBase.NotifyPropertyChanged("fldId")
      End Set
    End Property
    Public Overridable Property fldName() As String
      Get
        Return pvName
      End Get
      Set(value As String)
        pvName = value
        MyBase.NotifyPropertyChanged("fldName")
      End Set
    End Property
    Public Overridable Property fldDescription() As String
      Get
        Return pvDescription
      End Get
      Set(value As String)
        pvDescription = value
        MyBase.NotifyPropertyChanged("fldDescription")
      End Set
    End Property
    Public Overridable Property fldStateCd() As String
      Get
        Return pvStateCd
      End Get
      Set(value As String)
        pvStateCd = value
        MyBase.NotifyPropertyChanged("fldStateCd")
      End Set
    End Property
    Public Overridable Property fldFlagset1() As Short
      Get
        Return pvFlagset1
      End Get
      Set(value As Short)
        pvFlagset1 = value
        MyBase.NotifyPropertyChanged("fldFlagset1")
      End Set
    End Property
    Public Overridable Property fldDummy_198() As String
      Get
        Return pvDummy_198
      End Get
      Set(value As String)
        pvDummy_198 = value
        MyBase.NotifyPropertyChanged("fldDummy_198")
      End Set
    End Property

    ''' <summary>
    ''' Raises six change notifications and leaves the string fields empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

      fldId = 0
      fldName = String.Empty
      fldDescription = String.Empty
      fldStateCd = String.Empty
      fldFlagset1 = 0
      fldDummy_198 = String.Empty

    End Sub

    ''' <summary>
    ''' Copies all fields of the runtime type. The cast fails unless the instance is an
    ''' EXT.TPRPPrpgrExt.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As EXT.TPRPPrpgrExt
      Return CType(MyBase.MemberwiseClone(), EXT.TPRPPrpgrExt)
    End Function

    ''' <summary>
    ''' Copies only the six declared fields into a new EXT instance, so any other state comes from
    ''' the constructor.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As EXT.TPRPPrpgrExt
      Dim vClone As New EXT.TPRPPrpgrExt
      vClone.fldId = Me.fldId
      vClone.fldName = Me.fldName
      vClone.fldDescription = Me.fldDescription
      vClone.fldStateCd = Me.fldStateCd
      vClone.fldFlagset1 = Me.fldFlagset1
      vClone.fldDummy_198 = Me.fldDummy_198
      Return vClone
    End Function

    ''' <summary>
    ''' Example: id 12, name "Size", description Nothing, state "A", flags 3 and dummy "x" give
    ''' "12|@|Size|@||@|A|@|3|@|x". The empty description still holds its place between two
    ''' separators.
    ''' </summary>
    Public Overridable Function Serialize() As String
      Dim vSerialized As String = String.Empty
      vSerialized = String.Concat(vSerialized, Me.fldId.ToString, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldName, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldDescription, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldStateCd, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldFlagset1.ToString, "|@|")
      vSerialized = String.Concat(vSerialized, Me.fldDummy_198, "|@|")
      vSerialized = vSerialized.Remove(vSerialized.Length - 3)
      Return vSerialized

    End Function

    ''' <summary>
    ''' Field positions 0 to 5 mirror Serialize. A field that was Nothing comes back as an empty
    ''' string.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TPRPPrpgrExt
      Dim vSplit() As String = Split(pString, "|@|")
      Me.fldId = CLng(vSplit(0))
      Me.fldName = vSplit(1)
      Me.fldDescription = vSplit(2)
      Me.fldStateCd = vSplit(3)
      ' CShort fails on text outside -32768 to 32767, after the four earlier fields have already
      ' been overwritten.
      Me.fldFlagset1 = CShort(vSplit(4))
      Me.fldDummy_198 = vSplit(5)

      Return CType(Me, EXT.TPRPPrpgrExt)
    End Function

    ''' <summary>
    ''' Copies the six fields into a new STRUCT value.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TPRPPRPGRStruct
      Dim vTPRPPRPGRStruct As New STRUCT.TPRPPRPGRStruct


      vTPRPPRPGRStruct.fldId = Me.fldId
      vTPRPPRPGRStruct.fldName = Me.fldName
      vTPRPPRPGRStruct.fldDescription = Me.fldDescription
      vTPRPPRPGRStruct.fldStateCd = Me.fldStateCd
      vTPRPPRPGRStruct.fldFlagset1 = Me.fldFlagset1
      vTPRPPRPGRStruct.fldDummy_198 = Me.fldDummy_198

      Return vTPRPPRPGRStruct
    End Function
    ''' <summary>
    ''' Reverse of FillStruct. All six properties are overwritten and each raises a notification.
    ''' </summary>
    Public Sub FillType(ByVal pTPRPPRPGRStruct As STRUCT.TPRPPRPGRStruct)

      Me.fldId = pTPRPPRPGRStruct.fldId
      Me.fldName = pTPRPPRPGRStruct.fldName
      Me.fldDescription = pTPRPPRPGRStruct.fldDescription
      Me.fldStateCd = pTPRPPRPGRStruct.fldStateCd
      Me.fldFlagset1 = pTPRPPRPGRStruct.fldFlagset1
      Me.fldDummy_198 = pTPRPPRPGRStruct.fldDummy_198

    End Sub

    'This will fill Thrift Structure with Type data
    Public Sub FillStructThrift(ByRef pTPRPPRPGRStruct As Object)
      ' Members are bound at run time on whatever object is passed. A missing or incompatible
      ' member fails only when reached, leaving the earlier assignments in place.
      pTPRPPRPGRStruct.fldId = Me.fldId
      pTPRPPRPGRStruct.fldName = Me.fldName
      pTPRPPRPGRStruct.fldDescription = Me.fldDescription
      pTPRPPRPGRStruct.fldStateCd = Me.fldStateCd
      pTPRPPRPGRStruct.fldFlagset1 = Me.fldFlagset1
      pTPRPPRPGRStruct.fldDummy_198 = Me.fldDummy_198
    End Sub
    'This will fill Thirft Type with Structure data
    Public Sub FillTypeThrift(pTPRPPRPGRStruct As Object)

      ' Late-bound reads. fldId and fldFlagset1 must convert to Long and Short, or the assignment
      ' fails partway through.
      Me.fldId = pTPRPPRPGRStruct.fldId
      Me.fldName = pTPRPPRPGRStruct.fldName
      Me.fldDescription = pTPRPPRPGRStruct.fldDescription
      Me.fldStateCd = pTPRPPRPGRStruct.fldStateCd
      Me.fldFlagset1 = pTPRPPRPGRStruct.fldFlagset1
      Me.fldDummy_198 = pTPRPPRPGRStruct.fldDummy_198

    End Sub

  End Class


End Namespace
