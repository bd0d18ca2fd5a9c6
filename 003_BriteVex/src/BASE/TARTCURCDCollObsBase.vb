' Keeps an observable list of TARTCURCDExt items. It can copy the list and convert it to and from
' one text string. Serialize joins each item's own text with "|#|", and Deserialize splits on that
' marker and builds one item per part, so both depend on the item type's Serialize and
' Deserialize.
Imports System.Collections.ObjectModel

Namespace BASE
  <Serializable()> _
  Public Class TARTCURCDCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTCURCDExt)

    ''' <summary>
    ''' The clone has its own item list holding the same items.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTCURCDExt)
      Dim lvTARTCURCDCollObsExt As New BriteVex.EXT.TARTCURCDCollObsExt
      For Each lvTARTCURCDExtEnum As BriteVex.EXT.TARTCURCDExt In Me
        lvTARTCURCDCollObsExt.Add(lvTARTCURCDExtEnum)
      Next
      Return lvTARTCURCDCollObsExt
    End Function

    ''' <summary>
    ''' Each copy comes from the item's own DeepClone, so the result shares no item with this list.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTCURCDExt)
      Dim lvTARTCURCDCollObsExt As BriteVex.EXT.TARTCURCDCollObsExt = New BriteVex.EXT.TARTCURCDCollObsExt()
      Dim lvTARTCURCDExt As BriteVex.EXT.TARTCURCDExt
      For Each lvTARTCURCDExtEnum As BriteVex.EXT.TARTCURCDExt In Me
        lvTARTCURCDExt = New BriteVex.EXT.TARTCURCDExt()
        lvTARTCURCDExt = lvTARTCURCDExtEnum.DeepClone()
        lvTARTCURCDCollObsExt.Add(lvTARTCURCDExt)
      Next
      Return lvTARTCURCDCollObsExt
    End Function

    Public Function Serialize() As String
      Serialize = String.Empty
      Dim lvSingleBOT As String = String.Empty
      For Each lvTARTCURCDExt As BriteVex.EXT.TARTCURCDExt In Me
        lvSingleBOT = lvTARTCURCDExt.Serialize
        Serialize += lvSingleBOT & "|#|"
      Next
      ' Only the last marker is trimmed: items "a" and "b" give "a|#|b|#|" and then "a|#|b". An
      ' empty list gives an empty string.
      If Serialize.Length > 3 Then
        Serialize = Serialize.Remove(Serialize.Length - 3)
      End If
    End Function

    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTCURCDCollObsExt
      ' Parsed items are added after any items already in the list, and each one raises
      ' CollectionChanged.
      If String.IsNullOrEmpty(pString) Then Return Me
      Dim lvStringSplitCln As String() = Split(pString, "|#|")
      Dim lvTARTCURCDExt As BriteVex.EXT.TARTCURCDExt
      Dim lvclnTARTCURCDString As String
      For Each lvclnTARTCURCDString In lvStringSplitCln
        lvTARTCURCDExt = New BriteVex.EXT.TARTCURCDExt()
        lvTARTCURCDExt.Deserialize(lvclnTARTCURCDString)
        MyBase.Add(lvTARTCURCDExt)
      Next
      Return Me
    End Function
  End Class
End Namespace
