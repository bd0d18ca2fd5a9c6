Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports WellaVan
Imports NorriNix.EXT

Namespace BASE

#Region " TINVEXPFS : BASE "

	''' <summary>
	''' Flat record of eight numeric and text values plus one transient text value; every property
	''' setter raises a change notification through the base class, and the clone and round-trip
	''' methods below expect the runtime object to be a TINVEXPFSExt.
	''' </summary>
	<Serializable()>
	Public Class TINVEXPFSBase
		Inherits GLBTypeBase

#Region " Members "


		Private pvArtBrandShortCode As String
    Private pvVersion As Integer
    Private pvTBL_INVPRGRP_ID As Long
    Private pvRegionCode As String
    Private pvState As Short
    Private pvTBL_CURCD00 As String
    Private pvCategoryId As Long
    Private pvCustomerId As Long

    ''' <summary>
    ''' Left out of binary serialization, so after FromByteArray this field starts as Nothing until
    ''' OnDeserializedMethod replaces it; the "|@|" text from Serialize still carries it as the
    ''' ninth field.
    ''' </summary>
    <NonSerialized>
    Private pvDummy04 As String


#End Region

#Region " Members Declared Property "

		''' <summary>
		''' Every setter stores the value and then raises a notification, even when the new value
		''' equals the old one; the string passed must match the property name for listeners that
		''' look it up by name.
		''' </summary>
		Public Overridable Property fldArtBrandShortCode() As String
        Get
            Return pvArtBrandShortCode
        End Get
        Set(value As String)
            pvArtBrandShortCode = value
            NotifyPropertyChanged("fldArtBrandShortCode")
        End Set
    End Property

    Public Overridable Property fldVersion() As Integer
        Get
            Return pvVersion
        End Get
        Set(value As Integer)
            pvVersion = value
            NotifyPropertyChanged("fldVersion")
        End Set
    End Property

    Public Overridable Property fldTBL_INVPRGRP_ID() As Long
        Get
            Return pvTBL_INVPRGRP_ID
        End Get
        Set(value As Long)
            pvTBL_INVPRGRP_ID = value
            NotifyPropertyChanged("fldTBL_INVPRGRP_ID")
        End Set
    End Property

    Public Overridable Property fldRegionCode() As String
        Get
            Return pvRegionCode
        End Get
        Set(value As String)
            pvRegionCode = value
            NotifyPropertyChanged("fldRegionCode")
        End Set
    End Property

    Public Overridable Property fldState() As Short
        Get
            Return pvState
        End Get
        Set(value As Short)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property

    Public Overridable Property fldTBL_CURCD00() As String
        Get
            Return pvTBL_CURCD00
        End Get
        Set(value As String)
            pvTBL_CURCD00 = value
            NotifyPropertyChanged("fldTBL_CURCD00")
        End Set
    End Property

    Public Overridable Property fldCategoryId() As Long
        Get
            Return pvCategoryId
        End Get
        Set(value As Long)
            pvCategoryId = value
            NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property

    Public Overridable Property fldCustomerId() As Long
        Get
            Return pvCustomerId
        End Get
        Set(value As Long)
            pvCustomerId = value
            NotifyPropertyChanged("fldCustomerId")
        End Set
    End Property

    Public Overridable Property fldDummy04() As String
        Get
            Return pvDummy04
        End Get
        Set(value As String)
            pvDummy04 = value
            NotifyPropertyChanged("fldDummy04")
        End Set
    End Property

#End Region

#Region " Constructors / Destructors "

		''' <summary>
		''' Resets through the properties rather than the backing fields, so each of the nine resets
		''' raises its own change notification; text fields become empty strings, not Nothing.
		''' </summary>
		Public Overrides Sub Clear()
			fldArtBrandShortCode = String.Empty
			fldVersion = 0
			fldTBL_INVPRGRP_ID = 0
			fldRegionCode = String.Empty
			fldState = 0
			fldTBL_CURCD00 = String.Empty
			fldCategoryId = 0
			fldCustomerId = 0
			fldDummy04 = String.Empty
		End Sub


#End Region

#Region " Public Methods "

		''' <summary>
		''' MemberwiseClone keeps the runtime type, so the cast succeeds only when this object is a
		''' TINVEXPFSExt and throws InvalidCastException otherwise; the copy shares any
		''' reference-typed fields with the original.
		''' </summary>
		Public Overridable Function ShallowClone() As TINVEXPFSExt
			Return DirectCast(Me.MemberwiseClone(), TINVEXPFSExt)
		End Function
		''' <summary>
		''' Builds a new TINVEXPFSExt and copies the nine values through its setters, so the copy
		''' raises its own change notifications; only these nine values are copied, not anything
		''' else the base class holds.
		''' </summary>
		Public Overridable Function DeepClone() As TINVEXPFSExt
			Dim lRet As New TINVEXPFSExt

			lRet.fldArtBrandShortCode = fldArtBrandShortCode
			lRet.fldVersion = fldVersion
			lRet.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
			lRet.fldRegionCode = fldRegionCode
			lRet.fldState = fldState
			lRet.fldTBL_CURCD00 = fldTBL_CURCD00
			lRet.fldCategoryId = fldCategoryId
			lRet.fldCustomerId = fldCustomerId
			lRet.fldDummy04 = fldDummy04
			Return lRet
		End Function
		''' <summary>
		''' Writes the nine values in a fixed order separated by "|@|"; Deserialize reads them back
		''' by position, so both orders must change together. Example: "AB", 2, 15, "EU", 1, "USD",
		''' 7, 42, "" gives "AB|@|2|@|15|@|EU|@|1|@|USD|@|7|@|42|@|".
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lRet As String = String.Empty

			lRet = lRet & fldArtBrandShortCode & "|@|"
			lRet = lRet & fldVersion.ToString() & "|@|"
			lRet = lRet & fldTBL_INVPRGRP_ID.ToString() & "|@|"
			lRet = lRet & fldRegionCode & "|@|"
			lRet = lRet & fldState.ToString() & "|@|"
			lRet = lRet & fldTBL_CURCD00 & "|@|"
			lRet = lRet & fldCategoryId.ToString() & "|@|"
			lRet = lRet & fldCustomerId.ToString() & "|@|"
			lRet = lRet & fldDummy04 & "|@|"
			' Removes only the separator appended after the last field, so an empty last field
			' still leaves the separator before it and the row keeps eight separators.
			lRet = lRet.Remove(lRet.Length - 3)

			Return lRet
		End Function
		''' <summary>
		''' Fills this instance in place and returns it cast to TINVEXPFSExt. Numeric fields are
		''' converted from text by Visual Basic's implicit conversion, so a non-numeric or empty
		''' entry throws InvalidCastException, and input with fewer than nine fields throws
		''' IndexOutOfRangeException.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As TINVEXPFSExt
			Dim lFields() As String = Split(pString, "|@|")

			fldArtBrandShortCode = lFields(0)
			fldVersion = lFields(1)
			fldTBL_INVPRGRP_ID = lFields(2)
			fldRegionCode = lFields(3)
			fldState = lFields(4)
			fldTBL_CURCD00 = lFields(5)
			fldCategoryId = lFields(6)
			fldCustomerId = lFields(7)
			fldDummy04 = lFields(8)

			Return CType(Me, TINVEXPFSExt)
		End Function
		''' <summary>
		''' Runs after BinaryFormatter rebuilds the object and restores the empty-string default for
		''' the non-serialized field, so it is not Nothing after FromByteArray.
		''' </summary>
		<OnDeserialized()>
		Public Sub OnDeserializedMethod(ByVal context As StreamingContext)
			If fldDummy04 Is Nothing Then
				fldDummy04 = String.Empty
			End If
		End Sub
		''' <summary>
		''' Leaves this instance unchanged and returns a separate object rebuilt from the bytes; the
		''' bytes must hold a TINVEXPFSExt or the cast throws InvalidCastException.
		''' </summary>
		Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As TINVEXPFSExt
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet As TINVEXPFSExt
			Using lMemoryStream As MemoryStream = New MemoryStream(pByteArray)
				lMemoryStream.Position = 0
				lRet = DirectCast(lBinaryFmatter.Deserialize(lMemoryStream), TINVEXPFSExt)
			End Using
			Return lRet
		End Function
		''' <summary>
		''' Produces the BinaryFormatter form of this object, which is the input FromByteArray
		''' expects; the non-serialized field is not written.
		''' </summary>
		Public Function ToByteArray() As Byte()
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet() As Byte
			Using lMemoryStream As MemoryStream = New MemoryStream
				lBinaryFmatter.Serialize(lMemoryStream, Me)
				lRet = lMemoryStream.ToArray()
			End Using
			Return lRet
		End Function

#End Region

	End Class

	''' <summary>
	''' Plain list of TINVEXPFSExt items with the same clone and round-trip helpers as the record,
	''' joining item strings with "|#|".
	''' </summary>
	<Serializable()>
	Public Class TINVEXPFSCollBase
		Inherits Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPFSExt)

#Region " Constructors / Destructors "

		Public Sub New()
			MyBase.New()
		End Sub


#End Region

#Region " Public Methods "

		''' <summary>
		''' The new collection holds the same item objects, so edits to an item show in both
		''' collections.
		''' </summary>
		Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPFSExt)
			Dim lRet As New NorriNix.EXT.TINVEXPFSCollExt
			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lRet.Add(lFoo)
			Next
			Return lRet
		End Function
		''' <summary>
		''' Each item is copied with its own DeepClone, so edits to the copy's items leave the
		''' originals unchanged.
		''' </summary>
		Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPFSExt)
			Dim lRet As New NorriNix.EXT.TINVEXPFSCollExt
			Dim lNew As NorriNix.EXT.TINVEXPFSExt

			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lNew = New NorriNix.EXT.TINVEXPFSExt
				lNew = lFoo.DeepClone
				lRet.Add(lNew)
			Next

			Return lRet
		End Function
		''' <summary>
		''' Joins each item's text with "|#|" and drops the trailing separator; an empty collection
		''' yields an empty string because the trim runs only when the length exceeds three. Two
		''' items give "item1|#|item2".
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lRet As String = String.Empty
			Dim lStringItem As String = String.Empty

			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lStringItem = lFoo.Serialize
				lRet = lRet & lStringItem & "|#|"
			Next
			If lRet.Length > 3 Then
				lRet = lRet.Remove(lRet.Length - 3)
			End If

			Return lRet
		End Function
		''' <summary>
		''' Appends parsed items after whatever the collection already holds rather than replacing
		''' them; null or empty input adds nothing, so the empty string from Serialize of an empty
		''' collection yields no items.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVEXPFSCollExt
			If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, NorriNix.EXT.TINVEXPFSCollExt)
			Dim lRows() As String = Split(pString, "|#|")
			Dim lElement As NorriNix.EXT.TINVEXPFSExt

			For Each lRow As String In lRows
				lElement = New NorriNix.EXT.TINVEXPFSExt
				lElement.Deserialize(lRow)
				MyBase.Add(lElement)
			Next

			Return DirectCast(Me, NorriNix.EXT.TINVEXPFSCollExt)
		End Function
		''' <summary>
		''' Returns a new collection rebuilt from the bytes; this instance is left as it is.
		''' </summary>
		Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As NorriNix.EXT.TINVEXPFSCollExt
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet As NorriNix.EXT.TINVEXPFSCollExt
			Using lMemoryStream As MemoryStream = New MemoryStream(pByteArray)
				lMemoryStream.Position = 0
				lRet = DirectCast(lBinaryFmatter.Deserialize(lMemoryStream), NorriNix.EXT.TINVEXPFSCollExt)
			End Using
			Return lRet
		End Function
		Public Overridable Function ToByteArray() As Byte()
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet() As Byte
			Using lMemoryStream As MemoryStream = New MemoryStream
				lBinaryFmatter.Serialize(lMemoryStream, Me)
				lRet = lMemoryStream.ToArray()
			End Using
			Return lRet
		End Function

#End Region

	End Class

	''' <summary>
	''' Observable variant of the list, so each Add while cloning or deserializing raises a
	''' collection-changed notification for bound listeners.
	''' </summary>
	<Serializable()>
	Public Class TINVEXPFSCollObsBase
		Inherits ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPFSExt)

#Region " Constructors / Destructors "

		Public Sub New()
			MyBase.New()
		End Sub


#End Region

#Region " Public Methods "

		Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPFSExt)
			Dim lRet As New NorriNix.EXT.TINVEXPFSCollObsExt
			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lRet.Add(lFoo)
			Next
			Return lRet
		End Function
		Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPFSExt)
			Dim lRet As New NorriNix.EXT.TINVEXPFSCollObsExt
			Dim lNew As NorriNix.EXT.TINVEXPFSExt

			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lNew = New NorriNix.EXT.TINVEXPFSExt
				lNew = lFoo.DeepClone
				lRet.Add(lNew)
			Next

			Return lRet
		End Function
		Public Overridable Function Serialize() As String
			Dim lRet As String = String.Empty
			Dim lStringItem As String = String.Empty

			For Each lFoo As NorriNix.EXT.TINVEXPFSExt In Me
				lStringItem = lFoo.Serialize
				lRet = lRet & lStringItem & "|#|"
			Next
			If lRet.Length > 3 Then
				lRet = lRet.Remove(lRet.Length - 3)
			End If

			Return lRet
		End Function
		''' <summary>
		''' As in the plain collection, rows are added after existing items, and each MyBase.Add
		''' fires CollectionChanged once per row.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVEXPFSCollObsExt
			If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, NorriNix.EXT.TINVEXPFSCollObsExt)
			Dim lRows() As String = Split(pString, "|#|")
			Dim lElement As NorriNix.EXT.TINVEXPFSExt

			For Each lRow As String In lRows
				lElement = New NorriNix.EXT.TINVEXPFSExt
				lElement.Deserialize(lRow)
				MyBase.Add(lElement)
			Next

			Return DirectCast(Me, NorriNix.EXT.TINVEXPFSCollObsExt)
		End Function
		Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As NorriNix.EXT.TINVEXPFSCollObsExt
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet As NorriNix.EXT.TINVEXPFSCollObsExt
			Using lMemoryStream As MemoryStream = New MemoryStream(pByteArray)
				lMemoryStream.Position = 0
				lRet = DirectCast(lBinaryFmatter.Deserialize(lMemoryStream), NorriNix.EXT.TINVEXPFSCollObsExt)
			End Using
			Return lRet
		End Function
		Public Overridable Function ToByteArray() As Byte()
			Dim lBinaryFmatter As BinaryFormatter = New BinaryFormatter()
			Dim lRet() As Byte
			Using lMemoryStream As MemoryStream = New MemoryStream
				lBinaryFmatter.Serialize(lMemoryStream, Me)
				lRet = lMemoryStream.ToArray()
			End Using
			Return lRet
		End Function

#End Region

	End Class

#End Region

End Namespace
