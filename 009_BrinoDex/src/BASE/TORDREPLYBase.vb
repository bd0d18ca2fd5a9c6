Imports WellaVan

Namespace BASE
	''' <summary>
	''' One reply to an order. Serialize and Deserialize share a fixed field order and the "|@|"
	''' separator. Change both together, and keep field text free of "|@|" and "|#|", or the pieces
	''' shift.
	''' </summary>
	<Serializable()> _
	Public Class TORDREPLYBase
		Inherits WellaVan.GLBTypeBase
		
		#Region " Variables "
		
		Private pvCategoryId As Int64
		Private pvOrderId As Int64
		Private pvReplyState As Int64
		Private pvCreatedDt As DateTime
		Private pvSource As String
		Private pvDummy50 As String
		#End Region
		
		#Region " Constructor "
		
		Public Sub New()
			MyBase.New()
		End Sub
		
		#End Region
		
		#Region " Properties "
		
		Public Overridable Property fldCategoryId() As Int64
			Get
				fldCategoryId = pvCategoryId
			End Get
			Set(value As Int64)
				pvCategoryId = value
				NotifyPropertyChanged("fldCategoryId")
			End Set
		End Property
		
		Public Overridable Property fldOrderId() As Int64
			Get
				fldOrderId = pvOrderId
			End Get
			Set(value As Int64)
				pvOrderId = value
				NotifyPropertyChanged("fldOrderId")
			End Set
		End Property
		
		Public Overridable Property fldReplyState() As Int64
			Get
				fldReplyState = pvReplyState
			End Get
			Set(value As Int64)
				pvReplyState = value
				NotifyPropertyChanged("fldReplyState")
			End Set
		End Property
		
		Public Overridable Property fldCreatedDt() As DateTime
			Get
				fldCreatedDt = pvCreatedDt
			End Get
			Set(value As DateTime)
				pvCreatedDt = value
				NotifyPropertyChanged("fldCreatedDt")
			End Set
		End Property
		
		Public Overridable Property fldSource() As String
			Get
				fldSource = pvSource
			End Get
			Set(value As String)
				pvSource = value
				NotifyPropertyChanged("fldSource")
			End Set
		End Property
		
		Public Overridable Property fldDummy50() As String
			Get
				fldDummy50 = pvDummy50
			End Get
			Set(value As String)
				pvDummy50 = value
				NotifyPropertyChanged("fldDummy50")
			End Set
		End Property
		
		#End Region
		
		#Region " Functions "
		
		''' <summary>
		''' Clears the values in this class.
		''' </summary>
		Public Overrides Sub Clear()
			
			' Assigning Nothing to an Int64 stores 0. Every setter raises PropertyChanged, so
			' Clear raises six notifications.
			fldCategoryId = Nothing
			fldOrderId = Nothing
			fldReplyState = Nothing
			fldCreatedDt = DateTime.MinValue
			' Strings are set to String.Empty rather than Nothing so that Serialize can call
			' ToString on them.
			fldSource = String.Empty
			fldDummy50 = String.Empty
			
		End Sub
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new object, but will not
		''' duplicate object references. The new object can change values without these
		''' changing the original object.
		''' </summary>
		Public Overridable Function ShallowClone() As BrinoDex.EXT.TORDREPLYExt

			' MemberwiseClone keeps the runtime type, so the DirectCast succeeds only when this
			' instance is a TORDREPLYExt or derived from it.
			Return DirectCast(Me.MemberwiseClone(), BrinoDex.EXT.TORDREPLYExt)

		End Function
		
		''' <summary>
		''' Deep clone will create a new object and copy all references and so if
		''' references are changed in the original object they will not change in the
		''' cloned object.
		''' </summary>
		Public Overridable Function DeepClone() As BrinoDex.EXT.TORDREPLYExt
			
			' Every field is a value type or a string, so copying each one through its property
			' leaves the clone independent of the original. The setters raise change notifications
			' on the clone.
			Dim lClone As New BrinoDex.EXT.TORDREPLYExt()
			
			lClone.fldCategoryId = fldCategoryId
			lClone.fldOrderId = fldOrderId
			lClone.fldReplyState = fldReplyState
			lClone.fldCreatedDt = fldCreatedDt
			lClone.fldSource = fldSource
			lClone.fldDummy50 = fldDummy50
			
			Return lClone
			
		End Function
		
		''' <summary>
		''' Serializes the values in this class.
		''' </summary>
		Public Overridable Function Serialize() As String

			Dim lString As String

			lString = String.Empty
			lString += fldCategoryId.ToString() + "|@|"
			lString += fldOrderId.ToString() + "|@|"
			lString += fldReplyState.ToString() + "|@|"
			' DateTime.ToString uses the current culture, and Deserialize reads the text back
			' through an implicit conversion under the current culture. Writer and reader must
			' share the same culture settings.
			lString += fldCreatedDt.ToString() + "|@|"
			' fldSource and fldDummy50 are written as empty text when they are Nothing.
			lString += fldSource + "|@|"
			lString += fldDummy50 + "|@|"
			' Removes the last "|@|". Category 1, order 42, state 0, a date, source "WEB" and an
			' empty dummy give "1|@|42|@|0|@|<date>|@|WEB|@|". That text still splits into six
			' pieces.
			lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function

		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDREPLYExt

			Dim lArray As String()
			' Needs at least six pieces or indexing throws IndexOutOfRangeException. Extra pieces
			' are ignored. Each piece is converted implicitly from String, so non-numeric text in
			' the first three or an unreadable date throws InvalidCastException.
			lArray = Split(pString, "|@|")
			fldCategoryId = lArray(0)
			fldOrderId = lArray(1)
			fldReplyState = lArray(2)
			fldCreatedDt = lArray(3)
			fldSource = lArray(4)
			fldDummy50 = lArray(5)
			Return Me

		End Function
		
		''' <summary>
		''' Fills the struct from the current object
		''' </summary>
		Public Function FillStruct() As BrinoDex.STRUCT.TORDREPLYStruct
			
			Dim lStruct As New BrinoDex.STRUCT.TORDREPLYStruct
			lStruct.fldCategoryId = fldCategoryId
			lStruct.fldOrderId = fldOrderId
			lStruct.fldReplyState = fldReplyState
			lStruct.fldCreatedDt = fldCreatedDt
			lStruct.fldSource = fldSource
			lStruct.fldDummy50 = fldDummy50
			
			Return lStruct
			
		End Function
		
		''' <summary>
		''' Fills the type from a struct
		''' </summary>
		Public Sub FillType(ByVal pTORDREPLYStruct As BrinoDex.STRUCT.TORDREPLYStruct)
			
			fldCategoryId = pTORDREPLYStruct.fldCategoryId
			fldOrderId = pTORDREPLYStruct.fldOrderId
			fldReplyState = pTORDREPLYStruct.fldReplyState
			fldCreatedDt = pTORDREPLYStruct.fldCreatedDt
			fldSource = pTORDREPLYStruct.fldSource
			fldDummy50 = pTORDREPLYStruct.fldDummy50
			
		End Sub
		
		''' <summary>
		''' Fills the struct from the current object
		''' </summary>
		Public Sub FillStructThrift(ByRef pTORDREPLYStruct As Object)
			
			pTORDREPLYStruct.fldCategoryId = fldCategoryId
			pTORDREPLYStruct.fldOrderId = fldOrderId
			pTORDREPLYStruct.fldReplyState = fldReplyState
			pTORDREPLYStruct.fldCreatedDt = fldCreatedDt
			pTORDREPLYStruct.fldSource = fldSource
			pTORDREPLYStruct.fldDummy50 = fldDummy50
			
		End Sub
		
		''' <summary>
		''' Fills the type from a struct
		''' </summary>
		Public Sub FillTypeThrift(ByVal pTORDREPLYStruct As Object)
			
			' Late-bound reads. Any object exposing members with these names works, and a missing
			' member fails only at run time.
			fldCategoryId = pTORDREPLYStruct.fldCategoryId
			fldOrderId = pTORDREPLYStruct.fldOrderId
			fldReplyState = pTORDREPLYStruct.fldReplyState
			fldCreatedDt = pTORDREPLYStruct.fldCreatedDt
			fldSource = pTORDREPLYStruct.fldSource
			fldDummy50 = pTORDREPLYStruct.fldDummy50
			
		End Sub
		
		#End Region
		
	End Class
	
	<Serializable()> _
	Public Class TORDREPLYCollBase
		Inherits System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDREPLYExt)
		
	#Region " Functions "
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new collection but will
		''' not duplicate all items (but references to those items will be copied into
		''' the new collection). The new list can be modified (e.g. adding/removing
		''' items) without changing the original; however if items are changed in the new
		''' list they will also change in the original.
		''' </summary>
		Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDREPLYExt)

			Dim lCollection As New BrinoDex.EXT.TORDREPLYCollExt()
			For Each lLocalItem As BrinoDex.EXT.TORDREPLYExt In Me
				lCollection.Add(lLocalItem)
			Next
			Return lCollection

		End Function
		
		''' <summary>
		''' Deep clone will create a new set of the objects in the collection and so if
		''' these new objects are changed the original objects will be unchanged.
		''' </summary>
		Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDREPLYExt)

			Dim lCollection As New BrinoDex.EXT.TORDREPLYCollExt()
			Dim lItem As BrinoDex.EXT.TORDREPLYExt
			
			For Each lLocalItem As BrinoDex.EXT.TORDREPLYExt In Me
				
				lItem = New BrinoDex.EXT.TORDREPLYExt()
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
			For Each lItem As BrinoDex.EXT.TORDREPLYExt In Me
				lItemString = lItem.Serialize()
				lString += lItemString + "|#|"
			Next
			' Drops the trailing "|#|". An empty collection serializes to an empty string.
			If lString.Length > (3) Then lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function
		
		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDREPLYCollExt

			Dim lArray As String()
			' Adds to the existing items without clearing. An empty string holds no items and adds
			' nothing; otherwise each piece must give the item's Deserialize six pieces.
			If String.IsNullOrEmpty(pString) Then Return Me
			lArray = Split(pString, "|#|")
			Dim lItem As BrinoDex.EXT.TORDREPLYExt
			For Each lItemString As String In lArray
				lItem = New BrinoDex.EXT.TORDREPLYExt()
				lItem.Deserialize(lItemString)
				Me.Add(lItem)
			Next
			
			Return Me
			
		End Function
		
	#End Region
	End Class
	
	<Serializable()> _
	Public Class TORDREPLYCollObsBase
		Inherits System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDREPLYExt)
		
	#Region " Functions "
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new collection but will
		''' not duplicate all items (but references to those items will be copied into
		''' the new collection). The new list can be modified (e.g. adding/removing
		''' items) without changing the original; however if items are changed in the new
		''' list they will also change in the original.
		''' </summary>
		Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDREPLYExt)

			Dim lCollection As New BrinoDex.EXT.TORDREPLYCollObsExt()
			For Each lLocalItem As BrinoDex.EXT.TORDREPLYExt In Me
				lCollection.Add(lLocalItem)
			Next
			Return lCollection

		End Function
		
		''' <summary>
		''' Deep clone will create a new set of the objects in the collection and so if
		''' these new objects are changed the original objects will be unchanged.
		''' </summary>
		Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDREPLYExt)

			Dim lCollection As New BrinoDex.EXT.TORDREPLYCollObsExt()
			Dim lItem As BrinoDex.EXT.TORDREPLYExt
			
			For Each lLocalItem As BrinoDex.EXT.TORDREPLYExt In Me
				
				lItem = New BrinoDex.EXT.TORDREPLYExt()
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
			For Each lItem As BrinoDex.EXT.TORDREPLYExt In Me
				lItemString = lItem.Serialize()
				lString += lItemString + "|#|"
			Next
			If lString.Length > (3) Then lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function
		
		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDREPLYCollObsExt

			Dim lArray As String()
			' A limit of -1 returns every piece. Existing items are kept, and an empty string
			' adds nothing.
			If String.IsNullOrEmpty(pString) Then Return Me
			lArray = Split(pString, "|#|",-1)
			Dim lItem As BrinoDex.EXT.TORDREPLYExt
			For Each lItemString As String In lArray
				lItem = New BrinoDex.EXT.TORDREPLYExt()
				lItem.Deserialize(lItemString)
				Me.Add(lItem)
			Next
			
			Return Me
			
		End Function
		
	#End Region
	End Class
	
	
End Namespace
