Imports WellaVan.FLS
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization

Namespace BASE
''' <summary>
''' Observable list of header records, using "|#|" between elements as the plain collection does.
''' </summary>
<Serializable()>
Public Class TARTIMHDRCollObsBase
Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TARTImhdrExt)

	'ShallowClone overridable function Clone all element values from TARTIMHDRExt to new TARTIMHDRExt element instances
	Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TARTImhdrExt)
		Dim cloneTARTIMHDRColl As New EXT.TARTImhdrCollObsExt
		For Each TARTIMHDR As EXT.TARTImhdrExt In Me
			cloneTARTIMHDRColl.Add(TARTIMHDR)
		Next
		Return cloneTARTIMHDRColl

	End Function

	'DeepClone overridable function Clone all element values from TARTIMHDRExt to new TARTIMHDRExt element instances
	Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TARTImhdrExt)

		Dim cloneTARTIMHDRColl As New EXT.TARTImhdrCollObsExt
		Dim newTARTIMHDR As EXT.TARTImhdrExt
		' Each element is copied by its own DeepClone, so no record instance is shared.
		For Each TARTIMHDR In Me
			newTARTIMHDR = New EXT.TARTImhdrExt
			newTARTIMHDR = TARTIMHDR.DeepClone
			cloneTARTIMHDRColl.Add(newTARTIMHDR)
		Next
		Return cloneTARTIMHDRColl

	End Function

	'Serialize  TARTIMHDRExt collection as single String and elements separated by "|#|"
	Function Serialize() As String

		Dim sElementStr As String = String.Empty
		Dim sScriptStr As String = String.Empty
		For Each TARTIMHDR In Me
			sElementStr = TARTIMHDR.Serialize
			sScriptStr = sScriptStr & sElementStr & "|#|"
		Next
		' An empty collection yields an empty string, and the guard keeps Remove from getting a
		' negative index.
		If sScriptStr.Length > 3 Then
			sScriptStr = sScriptStr.Remove(sScriptStr.Length - 3)
		End If
		Return sScriptStr

	End Function

	'Deserialize String pString and split on Pipe characters to populate the elements of TARTIMHDRExt collection 
	Function Deserialize(ByVal pString As String) As EXT.TARTImhdrCollObsExt
		' Appends to the existing elements, raising CollectionChanged once per Add. Each piece
		' needs its full set of fields; an empty pString adds no element.
		If String.IsNullOrEmpty(pString) Then Return Me
		Dim members() As String = Split(pString, "|#|")
		Dim newTARTIMHDRExt As EXT.TARTImhdrExt
		For Each member In members
			newTARTIMHDRExt = New EXT.TARTImhdrExt
			newTARTIMHDRExt.Deserialize(member)
			Add(newTARTIMHDRExt)
		Next

		Return Me
	End Function
End Class
End Namespace
