Imports WellaVan

Namespace BASE
	''' <summary>
	''' Plain and observable collections of range items. Both use the same "|#|" item separator, so
	''' text written by one can be read by the other.
	''' </summary>
	<Serializable()> _
	Public Class TORDRANGECollBase
		Inherits System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDRANGEExt)
		
	#Region " Functions "
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new collection but will
		''' not duplicate all items (but references to those items will be copied into
		''' the new collection). The new list can be modified (e.g. adding/removing
		''' items) without changing the original; however if items are changed in the new
		''' list they will also change in the original.
		''' </summary>
		Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDRANGEExt)

			Dim lCollection As New BrinoDex.EXT.TORDRANGECollExt()
			For Each lLocalItem As BrinoDex.EXT.TORDRANGEExt In Me
				lCollection.Add(lLocalItem)
			Next
			Return lCollection

		End Function
		
		''' <summary>
		''' Deep clone will create a new set of the objects in the collection and so if
		''' these new objects are changed the original objects will be unchanged.
		''' </summary>
		Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDRANGEExt)

			Dim lCollection As New BrinoDex.EXT.TORDRANGECollExt()
			Dim lItem As BrinoDex.EXT.TORDRANGEExt
			
			For Each lLocalItem As BrinoDex.EXT.TORDRANGEExt In Me
				
				lItem = New BrinoDex.EXT.TORDRANGEExt()
				' The item's own DeepClone builds the copy, so how deep the copy goes is set by
				' TORDRANGEExt.
				lItem = lLocalItem.DeepClone()
				lCollection.Add(lItem)
				
			Next

			Return lCollection
			
		End Function
		
		''' <summary>
		''' Serializes the values in this class.
		''' </summary>
		Public Function Serialize() As String

			Dim lString As String = String.Empty
			Dim lItemString As String = String.Empty
			For Each lItem As BrinoDex.EXT.TORDRANGEExt In Me
				lItemString = lItem.Serialize()
				lString += lItemString + "|#|"
			Next
			' Drops the trailing "|#|". Two items serializing to "a" and "b" give "a|#|b", and an
			' empty collection gives an empty string.
			If lString.Length > (3) Then lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function
		
		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDRANGECollExt

			Dim lArray As String()
			' Deserialize adds to the items already held and never clears them first, so call it
			' on an empty collection to avoid duplicates. An empty string holds no items and adds
			' nothing.
			If String.IsNullOrEmpty(pString) Then Return Me
			lArray = Split(pString, "|#|")
			Dim lItem As BrinoDex.EXT.TORDRANGEExt
			For Each lItemString As String In lArray
				lItem = New BrinoDex.EXT.TORDRANGEExt()
				lItem.Deserialize(lItemString)
				Me.Add(lItem)
			Next
			
			Return Me
			
		End Function
		
	#End Region
	End Class
	
	<Serializable()> _
	Public Class TORDRANGECollObsBase
		Inherits System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDRANGEExt)
		
	#Region " Functions "
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new collection but will
		''' not duplicate all items (but references to those items will be copied into
		''' the new collection). The new list can be modified (e.g. adding/removing
		''' items) without changing the original; however if items are changed in the new
		''' list they will also change in the original.
		''' </summary>
		Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDRANGEExt)

			Dim lCollection As New BrinoDex.EXT.TORDRANGECollObsExt()
			For Each lLocalItem As BrinoDex.EXT.TORDRANGEExt In Me
				lCollection.Add(lLocalItem)
			Next
			Return lCollection

		End Function
		
		''' <summary>
		''' Deep clone will create a new set of the objects in the collection and so if
		''' these new objects are changed the original objects will be unchanged.
		''' </summary>
		Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDRANGEExt)

			Dim lCollection As New BrinoDex.EXT.TORDRANGECollObsExt()
			Dim lItem As BrinoDex.EXT.TORDRANGEExt
			
			For Each lLocalItem As BrinoDex.EXT.TORDRANGEExt In Me
				
				lItem = New BrinoDex.EXT.TORDRANGEExt()
				lItem = lLocalItem.DeepClone()
				lCollection.Add(lItem)
				
			Next

			Return lCollection
			
		End Function
		
		''' <summary>
		''' Serializes the values in this class.
		''' </summary>
		Public Function Serialize() As String

			Dim lString As String = String.Empty
			Dim lItemString As String = String.Empty
			For Each lItem As BrinoDex.EXT.TORDRANGEExt In Me
				lItemString = lItem.Serialize()
				lString += lItemString + "|#|"
			Next
			If lString.Length > (3) Then lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function
		
		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDRANGECollObsExt

			Dim lArray As String()
			' A limit of -1 returns every piece, the same result as the plain Split in the other
			' collection.
			If String.IsNullOrEmpty(pString) Then Return Me
			lArray = Split(pString, "|#|",-1)
			Dim lItem As BrinoDex.EXT.TORDRANGEExt
			For Each lItemString As String In lArray
				lItem = New BrinoDex.EXT.TORDRANGEExt()
				lItem.Deserialize(lItemString)
				Me.Add(lItem)
			Next
			
			Return Me
			
		End Function
		
	#End Region
	End Class
	
	
End Namespace
