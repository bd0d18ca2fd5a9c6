' Holds one record of nine typed fields, each exposed through an overridable property whose setter
' calls NotifyPropertyChanged with the property's name, and moves that record between several
' forms. Serialize writes the fields in a fixed order joined by "|@|", and Deserialize reads them
' back by position, so the two must change together. FillStruct and FillType copy to and from
' STRUCT.TARTESTACStruct, while the Thrift variants do the same through members looked up by name
' on an Object. Two list classes, one plain and one observable, clone their items and join item
' Serialize results with "|#|" between records, splitting on that separator to rebuild entities.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE
	<Serializable()>
	Public Class TARTESTACBase
		Inherits GLBTypeBase
		''' <summary>
		''' Backing fields for the properties below. Assigning them directly skips the change
		''' notification that the setters raise.
		''' </summary>
		Private pvStateCd As Int16
		Private pvSupplierPointerTable As String
		Private pvSupplierPointerCd As String
		Private pvSupplierPointerId As Int64
		Private pvVersionNr As Int32
		Private pvCreationDt As DateTime
		Private pvExpiredDate As DateTime
		Private pvCurrencyCd As String
		Private pvDummy50 As String

		Public Overridable Property fldStateCd As Int16
			Get
				Return pvStateCd
			End Get
			Set(ByVal pWert As Int16)
				' The setter raises the notification on every assignment, even when the new value
				' equals the old one. Every property below follows the same pattern.
				pvStateCd = pWert
				NotifyPropertyChanged("fldStateCd")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerTable As String
			Get
				Return pvSupplierPointerTable
			End Get
			Set(ByVal pWert As String)
				pvSupplierPointerTable = pWert
				NotifyPropertyChanged("fldSupplierPointerTable")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerCd As String
			Get
				Return pvSupplierPointerCd
			End Get
			Set(ByVal pWert As String)
				pvSupplierPointerCd = pWert
				NotifyPropertyChanged("fldSupplierPointerCd")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerId As Int64
			Get
				Return pvSupplierPointerId
			End Get
			Set(ByVal pWert As Int64)
				pvSupplierPointerId = pWert
				NotifyPropertyChanged("fldSupplierPointerId")
			End Set
		End Property

		Public Overridable Property fldVersionNr As Int32
			Get
				Return pvVersionNr
			End Get
			Set(ByVal pWert As Int32)
				pvVersionNr = pWert
				NotifyPropertyChanged("fldVersionNr")
			End Set
		End Property

		Public Overridable Property fldCreationDt As DateTime
			Get
				Return pvCreationDt
			End Get
			Set(ByVal pWert As DateTime)
				pvCreationDt = pWert
				NotifyPropertyChanged("fldCreationDt")
			End Set
		End Property

		Public Overridable Property fldExpiredDate As DateTime
			Get
				Return pvExpiredDate
			End Get
			Set(ByVal pWert As DateTime)
				pvExpiredDate = pWert
				NotifyPropertyChanged("fldExpiredDate")
			End Set
		End Property

		Public Overridable Property fldCurrencyCd As String
			Get
				Return pvCurrencyCd
			End Get
			Set(ByVal pWert As String)
				pvCurrencyCd = pWert
				NotifyPropertyChanged("fldCurrencyCd")
			End Set
		End Property

		Public Overridable Property fldDummy50 As String
			Get
				Return pvDummy50
			End Get
			Set(ByVal pWert As String)
				pvDummy50 = pWert
				NotifyPropertyChanged("fldDummy50")
			End Set
		End Property

		''' <summary>
		''' Strings are reset to empty rather than Nothing. Dates fall back to DateTime.MinValue.
		''' </summary>
		Public Overrides Sub Clear()

			' Every reset goes through a property setter, so Clear raises one change notification
			' per field, nine in all.
			fldStateCd = 0
			fldSupplierPointerTable = String.Empty
			fldSupplierPointerCd = String.Empty
			fldSupplierPointerId = 0
			fldVersionNr = 0
			fldCreationDt = DateTime.MinValue
			fldExpiredDate = DateTime.MinValue
			fldCurrencyCd = String.Empty
			fldDummy50 = String.Empty
		End Sub

		''' <summary>
		''' MemberwiseClone copies field values, so the clone holds the same string references as
		''' this object. The cast succeeds only when this instance is a TARTESTACExt or derives from
		''' it, and otherwise throws InvalidCastException.
		''' </summary>
		Public Overridable Function ShallowClone() As EXT.TARTESTACExt
			Return CType(Me.MemberwiseClone, EXT.TARTESTACExt)
		End Function
		''' <summary>
		''' Builds a new TARTESTACExt and copies the nine fields through its setters, so the copy
		''' raises its own notifications. Any state outside these nine fields keeps the defaults of
		''' a freshly created object.
		''' </summary>
		Public Overridable Function DeepClone() As EXT.TARTESTACExt
			Dim mObj As New EXT.TARTESTACExt
			mObj.fldStateCd = Me.fldStateCd
			mObj.fldSupplierPointerTable = Me.fldSupplierPointerTable
			mObj.fldSupplierPointerCd = Me.fldSupplierPointerCd
			mObj.fldSupplierPointerId = Me.fldSupplierPointerId
			mObj.fldVersionNr = Me.fldVersionNr
			mObj.fldCreationDt = Me.fldCreationDt
			mObj.fldExpiredDate = Me.fldExpiredDate
			mObj.fldCurrencyCd = Me.fldCurrencyCd
			mObj.fldDummy50 = Me.fldDummy50
			Return mObj
		End Function

		''' <summary>
		''' Field order here must match the indexes in Deserialize. A string field that is Nothing is
		''' written as empty text. No value may contain "|@|" or "|#|", or the fields shift when read
		''' back.
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lsTemp As String = String.Empty

			' ToString on the numbers and dates follows the current culture, and Deserialize
			' parses with CType under the same rules. Text written under one culture may therefore
			' not read back under another.
			lsTemp &= Me.fldStateCd.ToString() & "|@|"
			lsTemp &= Me.fldSupplierPointerTable & "|@|"
			lsTemp &= Me.fldSupplierPointerCd & "|@|"
			lsTemp &= Me.fldSupplierPointerId.ToString() & "|@|"
			lsTemp &= Me.fldVersionNr.ToString() & "|@|"
			lsTemp &= Me.fldCreationDt.ToString() & "|@|"
			lsTemp &= Me.fldExpiredDate.ToString() & "|@|"
			lsTemp &= Me.fldCurrencyCd & "|@|"
			lsTemp &= Me.fldDummy50 & "|@|"

			' Each field appends a three-character separator, so cutting the last three characters
			' drops only the trailing one. For example "1|@|A|@|" becomes "1|@|A", and nine fields
			' leave eight separators.
			lsTemp = lsTemp.Remove(lsTemp.Length - 3)

			Return lsTemp

		End Function

		Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTESTACExt

			' Temporaeren Array mit den Fieldseparator-Zeichen erezeugen
			Dim lsSplitArray() As String = Split(pString, "|@|")

			' Split keeps empty pieces, so empty string fields hold their positions. Fewer than
			' nine pieces throw IndexOutOfRangeException, pieces past index 8 are ignored, and a
			' numeric or date piece that does not convert makes CType throw InvalidCastException.
			Me.fldStateCd = CType(lsSplitArray(0), Int16)
			Me.fldSupplierPointerTable = lsSplitArray(1)
			Me.fldSupplierPointerCd = lsSplitArray(2)
			Me.fldSupplierPointerId = CType(lsSplitArray(3), Int64)
			Me.fldVersionNr = CType(lsSplitArray(4), Int32)
			Me.fldCreationDt = CType(lsSplitArray(5), DateTime)
			Me.fldExpiredDate = CType(lsSplitArray(6), DateTime)
			Me.fldCurrencyCd = lsSplitArray(7)
			Me.fldDummy50 = lsSplitArray(8)

			' Returns this same instance, already filled, not a copy. The cast throws unless the
			' object is a TARTESTACExt.
			Return CType(Me, EXT.TARTESTACExt)

		End Function

		''' <summary>
		''' Copies the nine values into a new structure, so later changes to this object do not
		''' reach the returned value.
		''' </summary>
		Public Function FillStruct() As STRUCT.TARTESTACStruct
			' Zu Zwecken der Performance Optimierung wird die Struktur betankt
			Return New STRUCT.TARTESTACStruct With { _
            .fldStateCd = Me.fldStateCd, _
			.fldSupplierPointerTable = Me.fldSupplierPointerTable, _
			.fldSupplierPointerCd = Me.fldSupplierPointerCd, _
			.fldSupplierPointerId = Me.fldSupplierPointerId, _
			.fldVersionNr = Me.fldVersionNr, _
			.fldCreationDt = Me.fldCreationDt, _
			.fldExpiredDate = Me.fldExpiredDate, _
			.fldCurrencyCd = Me.fldCurrencyCd, _
			.fldDummy50 = Me.fldDummy50 _
            }
		End Function

		''' <summary>
		''' Assigns through the setters, so filling from a struct raises a change notification for
		''' each field.
		''' </summary>
		Public Sub FillType(ByVal pTARTESTACStruct As STRUCT.TARTESTACStruct)
			' Zu Zwecken der Performance Optimierung wird der Typ betankt

			Me.fldStateCd = pTARTESTACStruct.fldStateCd
			Me.fldSupplierPointerTable = pTARTESTACStruct.fldSupplierPointerTable
			Me.fldSupplierPointerCd = pTARTESTACStruct.fldSupplierPointerCd
			Me.fldSupplierPointerId = pTARTESTACStruct.fldSupplierPointerId
			Me.fldVersionNr = pTARTESTACStruct.fldVersionNr
			Me.fldCreationDt = pTARTESTACStruct.fldCreationDt
			Me.fldExpiredDate = pTARTESTACStruct.fldExpiredDate
			Me.fldCurrencyCd = pTARTESTACStruct.fldCurrencyCd
			Me.fldDummy50 = pTARTESTACStruct.fldDummy50

		End Sub

		''' <summary>
		''' Members are resolved by name at run time. An object lacking one of them throws
		''' MissingMemberException at that assignment, and the members before it are already
		''' written.
		''' </summary>
		Public Sub FillStructThrift(ByRef pTARTESTACStruct As Object)


			pTARTESTACStruct.fldStateCd = Me.fldStateCd
			pTARTESTACStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
			pTARTESTACStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
			pTARTESTACStruct.fldSupplierPointerId = Me.fldSupplierPointerId
			pTARTESTACStruct.fldVersionNr = Me.fldVersionNr
			pTARTESTACStruct.fldCreationDt = Me.fldCreationDt
			pTARTESTACStruct.fldExpiredDate = Me.fldExpiredDate
			pTARTESTACStruct.fldCurrencyCd = Me.fldCurrencyCd
			pTARTESTACStruct.fldDummy50 = Me.fldDummy50

		End Sub

		''' <summary>
		''' Reads the nine members by name at run time and converts each to the property's type. A
		''' missing member or an unconvertible value stops the copy partway, leaving earlier fields
		''' already changed.
		''' </summary>
		Public Sub FillTypeThrift(ByVal pTARTESTACStruct As Object)

			Me.fldStateCd = pTARTESTACStruct.fldStateCd
			Me.fldSupplierPointerTable = pTARTESTACStruct.fldSupplierPointerTable
			Me.fldSupplierPointerCd = pTARTESTACStruct.fldSupplierPointerCd
			Me.fldSupplierPointerId = pTARTESTACStruct.fldSupplierPointerId
			Me.fldVersionNr = pTARTESTACStruct.fldVersionNr
			Me.fldCreationDt = pTARTESTACStruct.fldCreationDt
			Me.fldExpiredDate = pTARTESTACStruct.fldExpiredDate
			Me.fldCurrencyCd = pTARTESTACStruct.fldCurrencyCd
			Me.fldDummy50 = pTARTESTACStruct.fldDummy50

		End Sub

	End Class

	''' <summary>
	''' List of TARTESTACExt entities built on Collection(Of T), adding clone and text round-trip
	''' methods over its items.
	''' </summary>
	<Serializable()>
	Public Class TARTESTACCollBase
		Inherits Collection(Of EXT.TARTESTACExt)

		''' <summary>
		''' The clone has its own item list holding the same entities, so adding or removing in
		''' either does not show in the other.
		''' </summary>
		Public Overridable Function ShallowClone() As Collection(Of EXT.TARTESTACExt)
			Dim mObj As New EXT.TARTESTACCollExt
			For Each lItem As EXT.TARTESTACExt In Me
				mObj.Add(lItem)
			Next
			Return mObj
		End Function
		''' <summary>
		''' Each item is copied with its own DeepClone, so the new list shares no entities with this
		''' one. The result is a TARTESTACCollExt returned as its base type.
		''' </summary>
		Public Overridable Function DeepClone() As Collection(Of EXT.TARTESTACExt)
			Dim mObj As New EXT.TARTESTACCollExt
			Dim mEntity As EXT.TARTESTACExt

			For Each lItem As EXT.TARTESTACExt In Me
				mEntity = New EXT.TARTESTACExt
				mEntity = lItem.DeepClone
				mObj.Add(mEntity)
			Next
			Return mObj

		End Function

		Public Function Serialize() As String

			Dim lsTemp As String = String.Empty
			Dim lsReturn As String = String.Empty

			For Each lItem As EXT.TARTESTACExt In Me
				lsTemp = lItem.Serialize()
				lsReturn &= lsTemp & "|#|"
			Next

			' An empty list leaves lsReturn empty, so the trim is skipped. With items, only the
			' "|#|" after the last record is removed; for example, records A and B give "A|#|B".
			If lsReturn.Length > 3 Then
				lsReturn = lsReturn.Remove(lsReturn.Length - 3)
			End If

			Return lsReturn

		End Function

		''' <summary>
		''' Appends to the items already present and does not clear first. An empty string, the
		''' result of serializing an empty collection, adds no record.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As EXT.TARTESTACCollExt

			If String.IsNullOrEmpty(pString) Then Return Me
			' Temporaeren Array mit den Record-Separator-Zeichen erzeugen
			Dim lsSplitArray() As String = Split(pString, "|#|")
			Dim lvEntity As EXT.TARTESTACExt

			' Each piece becomes a new entity. If an item's Deserialize throws, the loop stops
			' with the earlier records already added.
			For Each lsItem As String In lsSplitArray
				lvEntity = New EXT.TARTESTACExt()
				lvEntity.Deserialize(lsItem)
				MyBase.Add(lvEntity)
			Next

			Return CType(Me, EXT.TARTESTACCollExt)

		End Function

	End Class

	''' <summary>
	''' Same methods as the list above, but built on ObservableCollection. Each add in ShallowClone,
	''' DeepClone and Deserialize raises CollectionChanged on the target list.
	''' </summary>
	<Serializable()>
	Public Class TARTESTACCollObsBase
		Inherits ObservableCollection(Of EXT.TARTESTACExt)

		''' <summary>
		''' The clone has its own item list holding the same entities, so changes to either list do
		''' not show in the other.
		''' </summary>
		Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTESTACExt)
			Dim mObj As New EXT.TARTESTACCollObsExt
			For Each lItem As EXT.TARTESTACExt In Me
				mObj.Add(lItem)
			Next
			Return mObj
		End Function
		Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTESTACExt)
			Dim mObj As New EXT.TARTESTACCollObsExt
			Dim mEntity As EXT.TARTESTACExt

			For Each lItem As EXT.TARTESTACExt In Me
				mEntity = New EXT.TARTESTACExt
				mEntity = lItem.DeepClone
				mObj.Add(mEntity)
			Next
			Return mObj

		End Function

		Public Function Serialize() As String

			Dim lsTemp As String = String.Empty
			Dim lsReturn As String = String.Empty

			For Each lItem As EXT.TARTESTACExt In Me
				lsTemp = lItem.Serialize()
				lsReturn &= lsTemp & "|#|"
			Next

			If lsReturn.Length > 3 Then
				lsReturn = lsReturn.Remove(lsReturn.Length - 3)
			End If

			Return lsReturn

		End Function

		Public Function Deserialize(ByVal pString As String) As EXT.TARTESTACCollObsExt

			If String.IsNullOrEmpty(pString) Then Return Me
			' Temporaeren Array mit den Record-Separator-Zeichen erzeugen
			Dim lsSplitArray() As String = Split(pString, "|#|")
			Dim lvEntity As EXT.TARTESTACExt

			For Each lsItem As String In lsSplitArray
				lvEntity = New EXT.TARTESTACExt()
				lvEntity.Deserialize(lsItem)
				' MyBase.Add raises CollectionChanged once per record, so a string of n records
				' gives n notifications.
				MyBase.Add(lvEntity)
			Next

			Return CType(Me, EXT.TARTESTACCollObsExt)

		End Function

	End Class

End Namespace
