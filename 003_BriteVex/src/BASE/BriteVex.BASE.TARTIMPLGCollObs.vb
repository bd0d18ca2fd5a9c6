' Keeps an observable list of TARTIMPLGExt items and converts it to and from one string in which
' each item's own Serialize text is joined by "|#|". ShallowClone and DeepClone each build a new
' TARTIMPLGCollObsExt. The first holds the same item objects, and the second holds each item's
' DeepClone result.
Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
	<Serializable>
	Public Class TARTIMPLGCollObsBase
		Inherits ObservableCollection(Of TARTIMPLGExt)

		Public Overridable Function ShallowClone() As ObservableCollection(Of TARTIMPLGExt)
			Dim pColl As New TARTIMPLGCollObsExt
			For Each pObj As TARTIMPLGExt In Me
				pColl.Add(pObj)
			Next
			Return pColl
		End Function

		Public Overridable Function DeepClone() As ObservableCollection(Of TARTIMPLGExt)
			Dim pColl As New TARTIMPLGCollObsExt
			Dim pObj As TARTIMPLGExt
			For Each pObj In Me
				Dim pTemp As New TARTIMPLGExt
				pTemp = pObj.DeepClone()
				pColl.Add(pTemp)
			Next

			Return pColl
		End Function

		Public Function Serialize() As String
			Dim pObjStr As String = String.Empty
			Dim pCollStr As String = String.Empty
			Dim pObj As TARTIMPLGExt
			For Each pObj In Me
				pObjStr = pObj.Serialize()
				pCollStr &= pObjStr & "|#|"
			Next
			' Drops the trailing separator, so items "a" and "b" give "a|#|b" and an empty
			' collection gives an empty string.
			If pCollStr.Length > 3 Then pCollStr = pCollStr.Remove(pCollStr.Length - 3)
			Return pCollStr
		End Function

		''' <summary>
		''' Parsed items are appended to the current contents, each Add raising CollectionChanged,
		''' and Me is returned. Item text must not itself contain "|#|".
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As TARTIMPLGCollObsExt
			If String.IsNullOrEmpty(pString) Then Return Me
			Dim pStrArray() As String
			Dim pObj As TARTIMPLGExt
			pStrArray = Split(pString, "|#|")
			For Each str As String In pStrArray
				pObj = New TARTIMPLGExt
				pObj.Deserialize(str)
				Me.Add(pObj)
			Next
			Return Me
		End Function

	End Class
End Namespace
