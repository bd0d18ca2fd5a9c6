' Holds a record of five fields (a date, three strings and a decimal), with each setter calling
' NotifyPropertyChanged under its property name. Serialize joins the fields with "|@|" in the
' order that Deserialize reads by index. FillStruct and FillType copy to and from
' STRUCT.TARTEXCHGStruct, and the Thrift methods copy through members resolved by name at run
' time. A plain list and an observable list clone their entities and chain record texts with
' "|#|", splitting on it to rebuild entities.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE
	<Serializable()>
	Public Class TARTEXCHGBase
		Inherits GLBTypeBase
		''' <summary>
		''' In this class, only the property setters write these fields, so every change made
		''' through the class is notified.
		''' </summary>
		Private pvActiveFromDateTime As DateTime
		Private pvFromCurrencyCd As String
		Private pvToCurrencyCd As String
		Private pvExchangeRate As Decimal
		Private pvDummy20 As String

		Public Overridable Property fldActiveFromDateTime As DateTime
			Get
				Return pvActiveFromDateTime
			End Get
			Set(ByVal pWert As DateTime)
				' No equality check precedes the notification, so reassigning the same value still
				' raises it.
				pvActiveFromDateTime = pWert
				NotifyPropertyChanged("fldActiveFromDateTime")
			End Set
		End Property

		Public Overridable Property fldFromCurrencyCd As String
			Get
				Return pvFromCurrencyCd
			End Get
			Set(ByVal pWert As String)
				pvFromCurrencyCd = pWert
				NotifyPropertyChanged("fldFromCurrencyCd")
			End Set
		End Property

		Public Overridable Property fldToCurrencyCd As String
			Get
				Return pvToCurrencyCd
			End Get
			Set(ByVal pWert As String)
				pvToCurrencyCd = pWert
				NotifyPropertyChanged("fldToCurrencyCd")
			End Set
		End Property

		Public Overridable Property fldExchangeRate As Decimal
			Get
				Return pvExchangeRate
			End Get
			Set(ByVal pWert As Decimal)
				pvExchangeRate = pWert
				NotifyPropertyChanged("fldExchangeRate")
			End Set
		End Property

		Public Overridable Property fldDummy20 As String
			Get
				Return pvDummy20
			End Get
			Set(ByVal pWert As String)
				pvDummy20 = pWert
				NotifyPropertyChanged("fldDummy20")
			End Set
		End Property

		''' <summary>
		''' Strings become empty rather than Nothing. The rate returns to 0.
		''' </summary>
		Public Overrides Sub Clear()

			' Each reset runs through a setter, giving five change notifications. The date returns
			' to DateTime.MinValue.
			fldActiveFromDateTime = DateTime.MinValue
			fldFromCurrencyCd = String.Empty
			fldToCurrencyCd = String.Empty
			fldExchangeRate = 0
			fldDummy20 = String.Empty
		End Sub

		''' <summary>
		''' The clone shares string references with this object. The cast throws
		''' InvalidCastException unless this instance is a TARTEXCHGExt.
		''' </summary>
		Public Overridable Function ShallowClone() As EXT.TARTEXCHGExt
			Return CType(Me.MemberwiseClone, EXT.TARTEXCHGExt)
		End Function
		''' <summary>
		''' A fresh TARTEXCHGExt receives the five values through its setters, so it starts
		''' independent of this object.
		''' </summary>
		Public Overridable Function DeepClone() As EXT.TARTEXCHGExt
			Dim mObj As New EXT.TARTEXCHGExt
			mObj.fldActiveFromDateTime = Me.fldActiveFromDateTime
			mObj.fldFromCurrencyCd = Me.fldFromCurrencyCd
			mObj.fldToCurrencyCd = Me.fldToCurrencyCd
			mObj.fldExchangeRate = Me.fldExchangeRate
			mObj.fldDummy20 = Me.fldDummy20
			Return mObj
		End Function

		''' <summary>
		''' Field order must match indexes 0 to 4 in Deserialize. A string field that is Nothing is
		''' written as empty text, and no value may contain "|@|" or "|#|".
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lsTemp As String = String.Empty

			lsTemp &= Me.fldActiveFromDateTime.ToString() & "|@|"
			lsTemp &= Me.fldFromCurrencyCd & "|@|"
			lsTemp &= Me.fldToCurrencyCd & "|@|"
			' Decimal.ToString keeps the value's scale, so 1.2500 is written as "1.2500". It uses
			' the current culture's decimal separator, which Deserialize must read back under the
			' same culture.
			lsTemp &= Me.fldExchangeRate.ToString() & "|@|"
			lsTemp &= Me.fldDummy20 & "|@|"

			' Five fields add five separators; dropping the last three characters leaves four
			' between the values.
			lsTemp = lsTemp.Remove(lsTemp.Length - 3)

			Return lsTemp

		End Function

		Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTEXCHGExt

			' Temporaeren Array mit den Fieldseparator-Zeichen erezeugen
			Dim lsSplitArray() As String = Split(pString, "|@|")

			' Fewer than five pieces throw IndexOutOfRangeException. The date and the rate convert
			' with CType under the current culture and throw InvalidCastException when the text
			' does not parse.
			Me.fldActiveFromDateTime = CType(lsSplitArray(0), DateTime)
			Me.fldFromCurrencyCd = lsSplitArray(1)
			Me.fldToCurrencyCd = lsSplitArray(2)
			Me.fldExchangeRate = CType(lsSplitArray(3), Decimal)
			Me.fldDummy20 = lsSplitArray(4)

			' Returns this same instance after filling it, not a new object.
			Return CType(Me, EXT.TARTEXCHGExt)

		End Function

		''' <summary>
		''' Copies the five values into a new structure, detached from later changes to this object.
		''' </summary>
		Public Function FillStruct() As STRUCT.TARTEXCHGStruct
			' Zu Zwecken der Performance Optimierung wird die Struktur betankt
			Return New STRUCT.TARTEXCHGStruct With { _
            .fldActiveFromDateTime = Me.fldActiveFromDateTime, _
			.fldFromCurrencyCd = Me.fldFromCurrencyCd, _
			.fldToCurrencyCd = Me.fldToCurrencyCd, _
			.fldExchangeRate = Me.fldExchangeRate, _
			.fldDummy20 = Me.fldDummy20 _
            }
		End Function

		''' <summary>
		''' Each assignment goes through a setter and raises its own notification.
		''' </summary>
		Public Sub FillType(ByVal pTARTEXCHGStruct As STRUCT.TARTEXCHGStruct)
			' Zu Zwecken der Performance Optimierung wird der Typ betankt

			Me.fldActiveFromDateTime = pTARTEXCHGStruct.fldActiveFromDateTime
			Me.fldFromCurrencyCd = pTARTEXCHGStruct.fldFromCurrencyCd
			Me.fldToCurrencyCd = pTARTEXCHGStruct.fldToCurrencyCd
			Me.fldExchangeRate = pTARTEXCHGStruct.fldExchangeRate
			Me.fldDummy20 = pTARTEXCHGStruct.fldDummy20

		End Sub

		''' <summary>
		''' Late-bound member assignment. A missing member throws MissingMemberException after the
		''' members before it have been written.
		''' </summary>
		Public Sub FillStructThrift(ByRef pTARTEXCHGStruct As Object)


			pTARTEXCHGStruct.fldActiveFromDateTime = Me.fldActiveFromDateTime
			pTARTEXCHGStruct.fldFromCurrencyCd = Me.fldFromCurrencyCd
			pTARTEXCHGStruct.fldToCurrencyCd = Me.fldToCurrencyCd
			pTARTEXCHGStruct.fldExchangeRate = Me.fldExchangeRate
			pTARTEXCHGStruct.fldDummy20 = Me.fldDummy20

		End Sub

		''' <summary>
		''' Reads the members by name and converts them to the property types. A failure partway
		''' leaves the earlier fields already replaced.
		''' </summary>
		Public Sub FillTypeThrift(ByVal pTARTEXCHGStruct As Object)

			Me.fldActiveFromDateTime = pTARTEXCHGStruct.fldActiveFromDateTime
			Me.fldFromCurrencyCd = pTARTEXCHGStruct.fldFromCurrencyCd
			Me.fldToCurrencyCd = pTARTEXCHGStruct.fldToCurrencyCd
			Me.fldExchangeRate = pTARTEXCHGStruct.fldExchangeRate
			Me.fldDummy20 = pTARTEXCHGStruct.fldDummy20

		End Sub

	End Class

	<Serializable()>
	Public Class TARTEXCHGCollBase
		Inherits Collection(Of EXT.TARTEXCHGExt)

		''' <summary>
		''' The clone has its own item list holding the same entities.
		''' </summary>
		Public Overridable Function ShallowClone() As Collection(Of EXT.TARTEXCHGExt)
			Dim mObj As New EXT.TARTEXCHGCollExt
			For Each lItem As EXT.TARTEXCHGExt In Me
				mObj.Add(lItem)
			Next
			Return mObj
		End Function
		''' <summary>
		''' Item copies come from each entity's DeepClone, so no entity is shared between the two
		''' lists.
		''' </summary>
		Public Overridable Function DeepClone() As Collection(Of EXT.TARTEXCHGExt)
			Dim mObj As New EXT.TARTEXCHGCollExt
			Dim mEntity As EXT.TARTEXCHGExt

			For Each lItem As EXT.TARTEXCHGExt In Me
				mEntity = New EXT.TARTEXCHGExt
				mEntity = lItem.DeepClone
				mObj.Add(mEntity)
			Next
			Return mObj

		End Function

		Public Function Serialize() As String

			Dim lsTemp As String = String.Empty
			Dim lsReturn As String = String.Empty

			For Each lItem As EXT.TARTEXCHGExt In Me
				lsTemp = lItem.Serialize()
				lsReturn &= lsTemp & "|#|"
			Next

			' An empty list skips the trim and returns an empty string. Otherwise, only the final
			' "|#|" is cut.
			If lsReturn.Length > 3 Then
				lsReturn = lsReturn.Remove(lsReturn.Length - 3)
			End If

			Return lsReturn

		End Function

		''' <summary>
		''' Appends to existing items without clearing. An empty input string adds no record.
		''' </summary>
		Public Function Deserialize(ByVal pString As String) As EXT.TARTEXCHGCollExt

			If String.IsNullOrEmpty(pString) Then Return Me
			' Temporaeren Array mit den Record-Separator-Zeichen erzeugen
			Dim lsSplitArray() As String = Split(pString, "|#|")
			Dim lvEntity As EXT.TARTEXCHGExt

			' One entity per piece. If a piece fails to parse, the loop stops with the earlier
			' records kept.
			For Each lsItem As String In lsSplitArray
				lvEntity = New EXT.TARTEXCHGExt()
				lvEntity.Deserialize(lsItem)
				MyBase.Add(lvEntity)
			Next

			Return CType(Me, EXT.TARTEXCHGCollExt)

		End Function

	End Class

	''' <summary>
	''' Same clone and text methods as the plain list, over an ObservableCollection, so each add
	''' raises CollectionChanged.
	''' </summary>
	<Serializable()>
	Public Class TARTEXCHGCollObsBase
		Inherits ObservableCollection(Of EXT.TARTEXCHGExt)

		Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTEXCHGExt)
			Dim mObj As New EXT.TARTEXCHGCollObsExt
			For Each lItem As EXT.TARTEXCHGExt In Me
				mObj.Add(lItem)
			Next
			Return mObj
		End Function
		Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTEXCHGExt)
			Dim mObj As New EXT.TARTEXCHGCollObsExt
			Dim mEntity As EXT.TARTEXCHGExt

			For Each lItem As EXT.TARTEXCHGExt In Me
				mEntity = New EXT.TARTEXCHGExt
				mEntity = lItem.DeepClone
				mObj.Add(mEntity)
			Next
			Return mObj

		End Function

		Public Function Serialize() As String

			Dim lsTemp As String = String.Empty
			Dim lsReturn As String = String.Empty

			For Each lItem As EXT.TARTEXCHGExt In Me
				lsTemp = lItem.Serialize()
				lsReturn &= lsTemp & "|#|"
			Next

			If lsReturn.Length > 3 Then
				lsReturn = lsReturn.Remove(lsReturn.Length - 3)
			End If

			Return lsReturn

		End Function

		Public Function Deserialize(ByVal pString As String) As EXT.TARTEXCHGCollObsExt

			If String.IsNullOrEmpty(pString) Then Return Me
			' Temporaeren Array mit den Record-Separator-Zeichen erzeugen
			Dim lsSplitArray() As String = Split(pString, "|#|")
			Dim lvEntity As EXT.TARTEXCHGExt

			For Each lsItem As String In lsSplitArray
				lvEntity = New EXT.TARTEXCHGExt()
				lvEntity.Deserialize(lsItem)
				' Adding through MyBase raises CollectionChanged once for each record read.
				MyBase.Add(lvEntity)
			Next

			Return CType(Me, EXT.TARTEXCHGCollObsExt)

		End Function

	End Class

End Namespace
