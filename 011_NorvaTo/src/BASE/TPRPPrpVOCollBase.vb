Imports NorvaTo.EXT
Namespace BASE
''' <summary>
''' The MES Layer Collection Base Class for server side (Without INotifyPropertyChanged Events !!)
''' </summary>
<Serializable()>
Public Class TPRPPRPVOCollBase
  Inherits ObjectModel.Collection(Of TPRPPRPVOExt)

#Region " Public Methods "

  ' Shallow Copy: Adresses to referenced objects will be copied
  Public Overridable Function ShallowClone() As ObjectModel.Collection(Of TPRPPRPVOExt)
    Dim TPRPPrpVOColl As New TPRPPRPVOCollExt
    For Each lTPRPPrpVOExt As TPRPPRPVOExt In Me
      TPRPPrpVOColl.Add(lTPRPPrpVOExt)
    Next
    Return TPRPPrpVOColl
  End Function

  ' Deep Copy: The whole objectgraph will be copied as a clone
  Public Overridable Function DeepClone() As ObjectModel.Collection(Of TPRPPRPVOExt)
    Dim TPRPPrpVOColl As New TPRPPRPVOCollExt
    Dim lTPRPPrpVO As TPRPPRPVOExt
    ' Each item is copied with its own DeepClone, so the items of the new collection can change
    ' without touching the originals.
    For Each lTPRPPrpVOExt As TPRPPRPVOExt In Me
      lTPRPPrpVO = New TPRPPRPVOExt
      lTPRPPrpVO = lTPRPPrpVOExt.DeepClone
      TPRPPrpVOColl.Add(lTPRPPrpVO)
    Next
    Return TPRPPrpVOColl
  End Function

  ''' <summary>
  ''' Serialize the collection into a string
  ''' </summary>
  Public Function Serialize() As String
    Dim lString As String = String.Empty
    Dim lAllItemsString As String = String.Empty
    For Each lTPRPPrpVOExt As TPRPPRPVOExt In Me
      lString = lTPRPPrpVOExt.Serialize
      ' Items are joined with "|#|". For example, the items "a" and "b" give "a|#|b" once the
      ' trailing separator is cut off.
      lAllItemsString = lAllItemsString & lString & "|#|"
    Next
    ' An empty collection returns an empty string.
    If lAllItemsString.Length > 3 Then
      lAllItemsString = lAllItemsString.Remove(lAllItemsString.Length - 3)
    End If
    Return lAllItemsString
  End Function
 
  ''' <summary>
  ''' Deserialize a string back to the collection object
  ''' </summary>
  Public Function Deserialize(ByVal pString As String) As TPRPPrpVOCollExt
    ' Items are added to the existing ones, not in place of them. An empty string adds no items.
    If String.IsNullOrEmpty(pString) Then Return CType(Me, TPRPPrpVOCollExt)
    Dim lstringColl() As String = Split(pString, "|#|")
    Dim lTPRPPrpVOExt As TPRPPRPVOExt
    For Each lString As String In lstringColl
      lTPRPPrpVOExt = New TPRPPRPVOExt
      lTPRPPrpVOExt.Deserialize(lString)
      Me.Add(lTPRPPrpVOExt)
    Next
    ' The cast succeeds only when this instance is a TPRPPRPVOCollExt.
    Return CType(Me, TPRPPrpVOCollExt)
  End Function

#End Region

End Class
End Namespace
