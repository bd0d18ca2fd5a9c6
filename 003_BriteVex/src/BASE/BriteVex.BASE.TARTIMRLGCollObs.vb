' Keeps the same records in a list that raises CollectionChanged on each change. ShallowClone
' shares the record objects, DeepClone copies each through its DeepClone, and the string form
' joins record texts with "|#|".
Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
	<Serializable>
	Public Class TARTIMRLGCollObsBase
		Inherits ObservableCollection(Of TARTIMRLGExt)

		Public Overridable Function ShallowClone() As ObservableCollection(Of TARTIMRLGExt)
			Dim pColl As New TARTIMRLGCollObsExt
			For Each pObj As TARTIMRLGExt In Me
				pColl.Add(pObj)
			Next
			Return pColl
		End Function

		Public Overridable Function DeepClone() As ObservableCollection(Of TARTIMRLGExt)
			Dim pColl As New TARTIMRLGCollObsExt
			Dim pObj As TARTIMRLGExt
			For Each pObj In Me
				Dim pTemp As New TARTIMRLGExt
				pTemp = pObj.DeepClone()
				pColl.Add(pTemp)
			Next

			Return pColl
		End Function

		Public Function Serialize() As String
			Dim pObjStr As String = String.Empty
			Dim pCollStr As String = String.Empty
			Dim pObj As TARTIMRLGExt
			For Each pObj In Me
				pObjStr = pObj.Serialize()
				pCollStr &= pObjStr & "|#|"
			Next
			' With records "a" and "b", the loop builds "a|#|b|#|" and this trims it to "a|#|b".
			' No records give an empty string.
			If pCollStr.Length > 3 Then pCollStr = pCollStr.Remove(pCollStr.Length - 3)
			Return pCollStr
		End Function

		Public Function Deserialize(ByVal pString As String) As TARTIMRLGCollObsExt
			Dim pStrArray() As String
			Dim pObj As TARTIMRLGExt
			' Parsed records are appended to the current contents, one CollectionChanged event
			' each, and Me is returned.
			If String.IsNullOrEmpty(pString) Then Return Me
			pStrArray = Split(pString, "|#|")
			For Each str As String In pStrArray
				pObj = New TARTIMRLGExt
				pObj.Deserialize(str)
				Me.Add(pObj)
			Next
			Return Me
		End Function

	End Class
End Namespace
