' Two list types of TINVCatpgExt items, a plain Collection and an ObservableCollection, share the
' same clone and text round-trip methods. Serialize joins each item's own Serialize text with
' "|#|". Deserialize splits on that marker and rebuilds one item per piece through the item's
' Deserialize, so the collection and item formats must stay in step. Each Deserialize returns Me
' cast to the matching Ext collection class, and that cast throws unless the instance is that
' class or derives from it.
Option Explicit On

Imports NorriNix.EXT

Namespace BASE

  <Serializable()> _
  Public Class TINVCATPGCollBase
    Inherits ObjectModel.Collection(Of NorriNix.EXT.TINVCatpgExt)

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing through one leaves the
    ''' other alone.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCatpgExt)
      Dim lcTClone As New NorriNix.EXT.TINVCatpgCollExt
      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        lcTClone.Add(TObject)
      Next
      Return lcTClone
    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone copy, so changing a field on an item in the copy
    ''' leaves the original item unchanged.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of NorriNix.EXT.TINVCatpgExt)
      Dim lcTClone As New NorriNix.EXT.TINVCatpgCollExt

      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        Dim lcTTClone As New NorriNix.EXT.TINVCatpgExt

        lcTTClone = TObject.DeepClone
        lcTClone.Add(lcTTClone)
      Next

      Return lcTClone
    End Function

    ''' <summary>
    ''' Example: items whose texts are A and B build "A|#|B|#|", and cutting the last three
    ''' characters gives "A|#|B". An empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
      Dim lcTString As String = String.Empty
      Dim lcResult As String = String.Empty

      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        lcTString = TObject.Serialize
        lcResult &= lcTString & "|#|"
      Next

      If lcResult.Length > 3 Then
        lcResult = lcResult.Remove(lcResult.Length - 3)
      End If

      Return lcResult
    End Function

    ''' <summary>
    ''' Entries are appended to whatever the collection already holds, because nothing is cleared
    ''' first. Each piece gets a fresh item, so rebuilt items never share state.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVCatpgCollExt
      ' Empty input adds no entries, matching what Serialize gives for an empty collection.
      If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVCatpgCollExt)
      Dim lcResult() As String = Split(pString, "|#|")

      Dim lcTINVCatpgStruct As NorriNix.EXT.TINVCatpgExt

      For Each lcString As String In lcResult
        lcTINVCatpgStruct = New NorriNix.EXT.TINVCatpgExt
        lcTINVCatpgStruct.Deserialize(lcString)

        MyBase.Add(lcTINVCatpgStruct)
      Next

      Return CType(Me, NorriNix.EXT.TINVCatpgCollExt)
    End Function


  End Class

  <Serializable()> _
  Public Class TINVCATPGCollObsBase
    Inherits ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCatpgExt)

    ''' <summary>
    ''' The copy is a new list holding the same items, without this collection's event handlers.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCatpgExt)
      Dim lcTClone As New NorriNix.EXT.TINVCatpgCollObsExt
      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        lcTClone.Add(TObject)
      Next
      Return lcTClone
    End Function

    ''' <summary>
    ''' Copies are made with each item's DeepClone, so the new observable list shares no item
    ''' objects with this one.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVCatpgExt)
      Dim lcTClone As New NorriNix.EXT.TINVCatpgCollObsExt

      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        Dim lcTTClone As New NorriNix.EXT.TINVCatpgExt

        lcTTClone = TObject.DeepClone
        lcTClone.Add(lcTTClone)
      Next

      Return lcTClone
    End Function

    Public Function Serialize() As String
      Dim lcTString As String = String.Empty
      Dim lcResult As String = String.Empty

      For Each TObject As NorriNix.EXT.TINVCatpgExt In Me
        lcTString = TObject.Serialize
        lcResult &= lcTString & "|#|"
      Next

      If lcResult.Length > 3 Then
        lcResult = lcResult.Remove(lcResult.Length - 3)
      End If

      Return lcResult
    End Function

    ''' <summary>
    ''' This uses the same split and rebuild as the plain collection, but each MyBase.Add raises a
    ''' CollectionChanged event, one per piece.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVCatpgCollObsExt
      If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVCatpgCollObsExt)
      Dim lcResult() As String = Split(pString, "|#|")

      Dim lcTINVCatpgStruct As NorriNix.EXT.TINVCatpgExt

      For Each lcString As String In lcResult
        lcTINVCatpgStruct = New NorriNix.EXT.TINVCatpgExt
        lcTINVCatpgStruct.Deserialize(lcString)

        MyBase.Add(lcTINVCatpgStruct)
      Next

      Return CType(Me, NorriNix.EXT.TINVCatpgCollObsExt)
    End Function


  End Class

End Namespace
