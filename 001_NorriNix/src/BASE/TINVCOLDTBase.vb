' A change-notifying record of five fields, four String and one Long, is paired with a plain
' collection that holds lists of such records. Serialize writes the fields in a fixed order
' separated by "|@|", and Deserialize reads them back by position. The collection joins record
' texts with "|#|" and splits on that marker again. FillStruct and FillType copy the same fields
' to and from TINVCOLDTStruct, while the Thrift variants do the same by member name on any object.
Imports WellaVan
Imports NorriNix.STRUCT
Imports NorriNix.EXT

Namespace BASE

  <Serializable()> _
  Public Class TINVCOLDTBase
    Inherits GLBTypeBase

    Private pvRELCustPointerTable As String
    Public Overridable Property fldRELCustPointerTable As String
      Get
        Return pvRELCustPointerTable
      End Get
      Set(value As String)
        pvRELCustPointerTable = value
        NotifyPropertyChanged("fldRELCustPointerTable")
      End Set
    End Property

    Private pvRELCustPointerCd As String
    Public Overridable Property fldRELCustPointerCd As String
      Get
        Return pvRELCustPointerCd
      End Get
      Set(value As String)
        pvRELCustPointerCd = value
        NotifyPropertyChanged("fldRELCustPointerCd")
      End Set
    End Property

    ''' <summary>
    ''' This is the only numeric field, so it is the only piece Deserialize converts. An empty or
    ''' non-numeric third piece throws InvalidCastException.
    ''' </summary>
    Private pvRELCustPointerId As Long
    Public Overridable Property fldRELCustPointerId As Long
      Get
        Return pvRELCustPointerId
      End Get
      Set(value As Long)
        pvRELCustPointerId = value
        NotifyPropertyChanged("fldRELCustPointerId")
      End Set
    End Property

    Private pvInvDate As String
    Public Overridable Property fldInvDate As String
      Get
        Return pvInvDate
      End Get
      Set(value As String)
        pvInvDate = value
        NotifyPropertyChanged("fldInvDate")
      End Set
    End Property

    Private pvDummy_20 As String
    Public Overridable Property fldDummy_20 As String
      Get
        Return pvDummy_20
      End Get
      Set(value As String)
        pvDummy_20 = value
        NotifyPropertyChanged("fldDummy_20")
      End Set
    End Property


    ''' <summary>
    ''' Strings go to empty, not Nothing; the Long id goes to 0.
    ''' </summary>
    Public Overrides Sub Clear()

      ' Each assignment runs its setter, so Clear raises five change notifications.
      Me.fldRELCustPointerTable = String.Empty
      Me.fldRELCustPointerCd = String.Empty
      Me.fldRELCustPointerId = Nothing
      Me.fldInvDate = String.Empty
      Me.fldDummy_20 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As TINVCOLDTExt
      ' All fields are strings or a Long, so this copy's fields can be changed independently of
      ' the original. The DirectCast throws if the instance is not a TINVCOLDTExt.
      Return DirectCast(Me.MemberwiseClone, TINVCOLDTExt)
    End Function

    ''' <summary>
    ''' Unlike ShallowClone, the copy is always exactly a TINVCOLDTExt, built through the setters.
    ''' </summary>
    Public Overridable Function DeepClone() As TINVCOLDTExt
      Dim lcT As New TINVCOLDTExt

      lcT.fldRELCustPointerTable = Me.fldRELCustPointerTable
      lcT.fldRELCustPointerCd = Me.fldRELCustPointerCd
      lcT.fldRELCustPointerId = Me.fldRELCustPointerId
      lcT.fldInvDate = Me.fldInvDate
      lcT.fldDummy_20 = Me.fldDummy_20

      Return lcT
    End Function

    ''' <summary>
    ''' Example: after Clear the fields are empty, empty, 0, empty, empty, which gives
    ''' "|@||@|0|@||@||@|". Cutting the final marker leaves "|@||@|0|@||@|", which splits back into
    ''' exactly five pieces.
    ''' </summary>
    Public Overridable Function Serialize() As String
      Dim lcResult As String = String.Empty

      ' A string field left Nothing is written as empty text.
      lcResult &= Me.fldRELCustPointerTable & "|@|"
      lcResult &= Me.fldRELCustPointerCd & "|@|"
      lcResult &= Me.fldRELCustPointerId.ToString & "|@|"
      lcResult &= Me.fldInvDate & "|@|"
      lcResult &= Me.fldDummy_20 & "|@|"

      ' Five separators were appended, so the text always exceeds three characters and only the
      ' last "|@|" is removed.
      lcResult = lcResult.Remove(lcResult.Length - 3)

      Return lcResult
    End Function


    Public Overridable Function Deserialize(pString As String) As TINVCOLDTExt
      ' This needs at least five pieces. With fewer, the index that runs past the end throws after
      ' the earlier fields were already set.
      Dim lcResult() As String = Split(pString, "|@|")

      Me.fldRELCustPointerTable = lcResult(0)
      Me.fldRELCustPointerCd = lcResult(1)
      Me.fldRELCustPointerId = lcResult(2)
      Me.fldInvDate = lcResult(3)
      Me.fldDummy_20 = lcResult(4)

      Return DirectCast(Me, TINVCOLDTExt)

    End Function
    Public Function FillStruct() As TINVCOLDTStruct

      Dim lcT As New TINVCOLDTStruct

      lcT.fldRELCustPointerTable = Me.fldRELCustPointerTable
      lcT.fldRELCustPointerCd = Me.fldRELCustPointerCd
      lcT.fldRELCustPointerId = Me.fldRELCustPointerId
      lcT.fldInvDate = Me.fldInvDate
      lcT.fldDummy_20 = Me.fldDummy_20

      Return lcT
    End Function
    Public Sub FillType(ByVal pTINVCOLDTStruct As TINVCOLDTStruct)

      Me.fldRELCustPointerTable = pTINVCOLDTStruct.fldRELCustPointerTable
      Me.fldRELCustPointerCd = pTINVCOLDTStruct.fldRELCustPointerCd
      Me.fldRELCustPointerId = pTINVCOLDTStruct.fldRELCustPointerId
      Me.fldInvDate = pTINVCOLDTStruct.fldInvDate
      Me.fldDummy_20 = pTINVCOLDTStruct.fldDummy_20

    End Sub

    ''' <summary>
    ''' The binding is late, by member name. A target missing a member throws MissingMemberException
    ''' after the members before it were set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVCOLDTStruct As Object)


      pTINVCOLDTStruct.fldRELCustPointerTable = Me.fldRELCustPointerTable
      pTINVCOLDTStruct.fldRELCustPointerCd = Me.fldRELCustPointerCd
      pTINVCOLDTStruct.fldRELCustPointerId = Me.fldRELCustPointerId
      pTINVCOLDTStruct.fldInvDate = Me.fldInvDate
      pTINVCOLDTStruct.fldDummy_20 = Me.fldDummy_20

    End Sub

    ''' <summary>
    ''' Members are read by name at run time. The value for fldRELCustPointerId is converted to Long
    ''' and throws if it cannot be converted.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTINVCOLDTStruct As Object)

      Me.fldRELCustPointerTable = pTINVCOLDTStruct.fldRELCustPointerTable
      Me.fldRELCustPointerCd = pTINVCOLDTStruct.fldRELCustPointerCd
      Me.fldRELCustPointerId = pTINVCOLDTStruct.fldRELCustPointerId
      Me.fldInvDate = pTINVCOLDTStruct.fldInvDate
      Me.fldDummy_20 = pTINVCOLDTStruct.fldDummy_20

    End Sub


  End Class

  <Serializable()> _
  Public Class TINVCOLDTCollBase
    Inherits ObjectModel.Collection(Of NorriNix.EXT.TINVCOLDTExt)

    ''' <summary>
    ''' A new list holding the same items.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCOLDTExt)
      Dim lcTClone As New NorriNix.EXT.TINVCOLDTCollExt
      For Each TObject As NorriNix.EXT.TINVCOLDTExt In Me
        lcTClone.Add(TObject)
      Next
      Return lcTClone
    End Function

    ''' <summary>
    ''' Each item is copied with its own DeepClone, so the copy shares no record objects with this
    ''' list.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCOLDTExt)
      Dim lcTClone As New NorriNix.EXT.TINVCOLDTCollExt

      For Each TObject As NorriNix.EXT.TINVCOLDTExt In Me
        Dim lcTTClone As New NorriNix.EXT.TINVCOLDTExt

        lcTTClone = TObject.DeepClone
        lcTClone.Add(lcTTClone)
      Next

      Return lcTClone
    End Function

    ''' <summary>
    ''' Example: record texts X and Y build "X|#|Y|#|", which is trimmed to "X|#|Y". An empty list
    ''' gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
      Dim lcTString As String = String.Empty
      Dim lcResult As String = String.Empty

      For Each TObject As NorriNix.EXT.TINVCOLDTExt In Me
        lcTString = TObject.Serialize
        lcResult &= lcTString & "|#|"
      Next

      If lcResult.Length > 3 Then
        lcResult = lcResult.Remove(lcResult.Length - 3)
      End If

      Return lcResult
    End Function

    ''' <summary>
    ''' This appends to the existing items without clearing them. It returns this instance cast to
    ''' TINVCOLDTCollExt, and the cast throws if the instance is only a TINVCOLDTCollBase.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVCOLDTCollExt
      ' Empty input adds no entries, matching what Serialize gives for an empty collection.
      If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVCOLDTCollExt)
      Dim lcResult() As String = Split(pString, "|#|")

      Dim lcTINVCOLDTStruct As NorriNix.EXT.TINVCOLDTExt

      For Each lcString As String In lcResult
        lcTINVCOLDTStruct = New NorriNix.EXT.TINVCOLDTExt
        lcTINVCOLDTStruct.Deserialize(lcString)

        MyBase.Add(lcTINVCOLDTStruct)
      Next

      Return CType(Me, NorriNix.EXT.TINVCOLDTCollExt)
    End Function


  End Class

End Namespace
