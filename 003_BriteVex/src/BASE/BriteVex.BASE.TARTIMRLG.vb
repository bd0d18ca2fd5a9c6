' Holds one ten-field record, each set through a property that stores the value and calls the
' inherited NotifyPropertyChanged with its name. The record converts to three other forms. One is
' a "|@|"-joined string whose field order Serialize and Deserialize share by index, and which the
' collection classes join with "|#|". Another is STRUCT.TARTIMRLGStruct, through FillStruct and
' FillType. The third is any late-bound object, through the Thrift pair. DeepClone, FillType and
' FillTypeThrift assign through the setters, so each copied field raises its own notification.
Imports BriteVex.EXT

Namespace BASE
	<Serializable>
	Public Class TARTIMRLGBase
		Inherits WellaVan.GLBTypeBase

#Region "Declaration"
		Private pvStatus As Short
		Private pvBrandShortCode As String
		Private pvVersionId As Long
		Private pvSeqId As Integer
		Private pvSupplierPointerTable As String
		Private pvSupplierPointerCd As String
		Private pvSupplierPointerId As Long
		Private pvImportName As String
		Private pvImportDateTime As Date
		Private pvDummy20 As String
#End Region

#Region "Properties"
		''' <summary>
		''' Like every property below, the setter notifies on each assignment, even when the value
		''' is unchanged. The name is passed as a literal, which has to change along with the
		''' property's name.
		''' </summary>
		Public Overridable Property fldStatus() As Short
			Get
				Return pvStatus
			End Get
			Set(value As Short)
				pvStatus = value
				NotifyPropertyChanged("fldStatus")
			End Set
		End Property

		Public Overridable Property fldBrandShortCode() As String
			Get
				Return pvBrandShortCode
			End Get
			Set(value As String)
				pvBrandShortCode = value
				NotifyPropertyChanged("fldBrandShortCode")
			End Set
		End Property

		Public Overridable Property fldVersionId() As Long
			Get
				Return pvVersionId
			End Get
			Set(value As Long)
				pvVersionId = value
				NotifyPropertyChanged("fldVersionId")
			End Set
		End Property

		Public Overridable Property fldSeqId() As Integer
			Get
				Return pvSeqId
			End Get
			Set(value As Integer)
				pvSeqId = value
				NotifyPropertyChanged("fldSeqId")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerTable() As String
			Get
				Return pvSupplierPointerTable
			End Get
			Set(value As String)
				pvSupplierPointerTable = value
				NotifyPropertyChanged("fldSupplierPointerTable")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerCd() As String
			Get
				Return pvSupplierPointerCd
			End Get
			Set(value As String)
				pvSupplierPointerCd = value
				NotifyPropertyChanged("fldSupplierPointerCd")
			End Set
		End Property

		Public Overridable Property fldSupplierPointerId() As Long
			Get
				Return pvSupplierPointerId
			End Get
			Set(value As Long)
				pvSupplierPointerId = value
				NotifyPropertyChanged("fldSupplierPointerId")
			End Set
		End Property

		Public Overridable Property fldImportName() As String
			Get
				Return pvImportName
			End Get
			Set(value As String)
				pvImportName = value
				NotifyPropertyChanged("fldImportName")
			End Set
		End Property

		Public Overridable Property fldImportDateTime() As Date
			Get
				Return pvImportDateTime
			End Get
			Set(value As Date)
				pvImportDateTime = value
				NotifyPropertyChanged("fldImportDateTime")
			End Set
		End Property

		Public Overridable Property fldDummy20() As String
			Get
				Return pvDummy20
			End Get
			Set(value As String)
				pvDummy20 = value
				NotifyPropertyChanged("fldDummy20")
			End Set
		End Property
#End Region

#Region "Methods"

		''' <summary>
		''' Resets through the setters, so each field raises its own notification. Numbers become 0
		''' and the date becomes Date.MinValue. Strings become empty rather than Nothing.
		''' </summary>
		Public Overrides Sub Clear()
			fldStatus = Nothing
			fldBrandShortCode = String.Empty
			fldVersionId = Nothing
			fldSeqId = Nothing
			fldSupplierPointerTable = String.Empty
			fldSupplierPointerCd = String.Empty
			fldSupplierPointerId = Nothing
			fldImportName = String.Empty
			fldImportDateTime = Nothing
			fldDummy20 = String.Empty
		End Sub

		''' <summary>
		''' MemberwiseClone returns an object of the same runtime type, and it is narrowed to
		''' TARTIMRLGExt at run time. The call therefore succeeds only on an instance that is a
		''' TARTIMRLGExt, and it raises no notifications.
		''' </summary>
		Public Overridable Function ShallowClone() As TARTIMRLGExt
			Return MemberwiseClone()
		End Function

		''' <summary>
		''' Copies only the ten fields declared here into a fresh TARTIMRLGExt. A field added to the
		''' class keeps its default in the clone unless it is copied here as well.
		''' </summary>
		Public Overridable Function DeepClone() As TARTIMRLGExt
			Dim lvClone As New TARTIMRLGExt
			lvClone.fldStatus = Me.fldStatus
			lvClone.fldBrandShortCode = Me.fldBrandShortCode
			lvClone.fldVersionId = Me.fldVersionId
			lvClone.fldSeqId = Me.fldSeqId
			lvClone.fldSupplierPointerTable = Me.fldSupplierPointerTable
			lvClone.fldSupplierPointerCd = Me.fldSupplierPointerCd
			lvClone.fldSupplierPointerId = Me.fldSupplierPointerId
			lvClone.fldImportName = Me.fldImportName
			lvClone.fldImportDateTime = Me.fldImportDateTime
			lvClone.fldDummy20 = Me.fldDummy20
			Return lvClone
		End Function

		''' <summary>
		''' Fields are joined with "|@|" in the fixed order that Deserialize reads back by index,
		''' and this order differs from TARTIMSLG. A string field that is Nothing, including the
		''' supplier table and code, is written as empty text. The date uses the current culture's
		''' format.
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lvString As String = String.Empty
			lvString &= Me.fldStatus.ToString() & "|@|"
			lvString &= Me.fldBrandShortCode & "|@|"
			lvString &= Me.fldVersionId.ToString() & "|@|"
			lvString &= Me.fldSeqId.ToString() & "|@|"
			lvString &= Me.fldSupplierPointerTable & "|@|"
			lvString &= Me.fldSupplierPointerCd & "|@|"
			lvString &= Me.fldSupplierPointerId.ToString() & "|@|"
			lvString &= Me.fldImportName & "|@|"
			lvString &= Me.fldImportDateTime.ToString() & "|@|"
			lvString &= Me.fldDummy20 & "|@|"
			' Only the final "|@|" is removed, so an empty last field still leaves a separator
			' before it. For example, status 1, brand "AB", version 5, seq 2, table "T", code "C",
			' id 7, name "N", date D and an empty dummy give
			' "1|@|AB|@|5|@|2|@|T|@|C|@|7|@|N|@|D|@|", which splits back into ten parts.
			lvString = lvString.Remove(lvString.Length - 3)
			Return lvString
		End Function

		''' <summary>
		''' Needs at least ten parts, or reading an index throws IndexOutOfRangeException, and parts
		''' beyond the tenth are ignored. A string field that itself contains "|@|" shifts every
		''' later part.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As TARTIMRLGExt
			Dim pStrArray() As String
			pStrArray = Split(pString, "|@|")
			' Text is converted to Short, Long, Integer and Date at run time. Empty or non-numeric
			' text throws InvalidCastException, and the date is parsed in the current culture.
			' Fields are set one at a time, so a failure part way leaves the earlier fields
			' already changed.
			Me.fldStatus = pStrArray(0)
			Me.fldBrandShortCode = pStrArray(1)
			Me.fldVersionId = pStrArray(2)
			Me.fldSeqId = pStrArray(3)
			Me.fldSupplierPointerTable = pStrArray(4)
			Me.fldSupplierPointerCd = pStrArray(5)
			Me.fldSupplierPointerId = pStrArray(6)
			Me.fldImportName = pStrArray(7)
			Me.fldImportDateTime = pStrArray(8)
			Me.fldDummy20 = pStrArray(9)
			Return Me
		End Function

		Public Function FillStruct() As STRUCT.TARTIMRLGStruct
			' Reads the current values into a new struct without assigning anything on this
			' object, so no notification is raised.
			Return New STRUCT.TARTIMRLGStruct With {.fldStatus = Me.fldStatus, .fldBrandShortCode = Me.fldBrandShortCode, .fldVersionId = Me.fldVersionId, .fldSeqId = Me.fldSeqId, .fldSupplierPointerTable = Me.fldSupplierPointerTable, .fldSupplierPointerCd = Me.fldSupplierPointerCd, .fldSupplierPointerId = Me.fldSupplierPointerId, .fldImportName = Me.fldImportName, .fldImportDateTime = Me.fldImportDateTime, .fldDummy20 = Me.fldDummy20}
		End Function

		''' <summary>
		''' Copies all ten fields back through the setters, giving one notification per field.
		''' </summary>
		Public Sub FillType(pTARTIMRLGStruct As STRUCT.TARTIMRLGStruct)
			Me.fldStatus = pTARTIMRLGStruct.fldStatus
			Me.fldBrandShortCode = pTARTIMRLGStruct.fldBrandShortCode
			Me.fldVersionId = pTARTIMRLGStruct.fldVersionId
			Me.fldSeqId = pTARTIMRLGStruct.fldSeqId
			Me.fldSupplierPointerTable = pTARTIMRLGStruct.fldSupplierPointerTable
			Me.fldSupplierPointerCd = pTARTIMRLGStruct.fldSupplierPointerCd
			Me.fldSupplierPointerId = pTARTIMRLGStruct.fldSupplierPointerId
			Me.fldImportName = pTARTIMRLGStruct.fldImportName
			Me.fldImportDateTime = pTARTIMRLGStruct.fldImportDateTime
			Me.fldDummy20 = pTARTIMRLGStruct.fldDummy20
		End Sub

		''' <summary>
		''' The target is late bound, so its members are found by these names and values are
		''' converted at run time. A target lacking one throws MissingMemberException at that name,
		''' after the earlier members were already set.
		''' </summary>
		Public Sub FillStructThrift(ByRef pTARTIMRLGStruct As Object)
			pTARTIMRLGStruct.fldStatus = Me.fldStatus
			pTARTIMRLGStruct.fldBrandShortCode = Me.fldBrandShortCode
			pTARTIMRLGStruct.fldVersionId = Me.fldVersionId
			pTARTIMRLGStruct.fldSeqId = Me.fldSeqId
			pTARTIMRLGStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
			pTARTIMRLGStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
			pTARTIMRLGStruct.fldSupplierPointerId = Me.fldSupplierPointerId
			pTARTIMRLGStruct.fldImportName = Me.fldImportName
			pTARTIMRLGStruct.fldImportDateTime = Me.fldImportDateTime
			pTARTIMRLGStruct.fldDummy20 = Me.fldDummy20
		End Sub

		''' <summary>
		''' Reads the same ten members by name from the late-bound source and converts each to the
		''' property's type at run time.
		''' </summary>
		Public Sub FillTypeThrift(pTARTIMRLGStruct As Object)
			Me.fldStatus = pTARTIMRLGStruct.fldStatus
			Me.fldBrandShortCode = pTARTIMRLGStruct.fldBrandShortCode
			Me.fldVersionId = pTARTIMRLGStruct.fldVersionId
			Me.fldSeqId = pTARTIMRLGStruct.fldSeqId
			Me.fldSupplierPointerTable = pTARTIMRLGStruct.fldSupplierPointerTable
			Me.fldSupplierPointerCd = pTARTIMRLGStruct.fldSupplierPointerCd
			Me.fldSupplierPointerId = pTARTIMRLGStruct.fldSupplierPointerId
			Me.fldImportName = pTARTIMRLGStruct.fldImportName
			Me.fldImportDateTime = pTARTIMRLGStruct.fldImportDateTime
			Me.fldDummy20 = pTARTIMRLGStruct.fldDummy20
		End Sub
#End Region

	End Class
End Namespace
