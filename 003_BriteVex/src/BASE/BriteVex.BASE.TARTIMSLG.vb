' Holds one eight-field record whose properties store their value and call the inherited
' NotifyPropertyChanged with their name. Serialize and Deserialize share one "|@|"-joined field
' order by index, in which the region code comes third. FillStruct and FillType exchange the same
' fields with STRUCT.TARTIMSLGStruct, and the Thrift pair exchanges them with any late-bound
' object. DeepClone, FillType and FillTypeThrift assign through the setters, so each copied field
' raises its own notification.
Imports BriteVex.EXT

Namespace BASE
	<Serializable>
	Public Class TARTIMSLGBase
		Inherits WellaVan.GLBTypeBase

#Region "Declaration"
		Private pvStatus As Short
		Private pvBrandShortCode As String
		Private pvRegionCode As String
		Private pvVersionId As Long
		Private pvSeqId As Integer
		Private pvImportName As String
		Private pvImportDateTime As Date
		Private pvDummy20 As String
#End Region

#Region "Properties"
		''' <summary>
		''' Like every property below, the setter notifies on each assignment, even with an
		''' unchanged value, using a literal name that must follow any rename.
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

		Public Overridable Property fldRegionCode() As String
			Get
				Return pvRegionCode
			End Get
			Set(value As String)
				pvRegionCode = value
				NotifyPropertyChanged("fldRegionCode")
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
			fldRegionCode = String.Empty
			fldVersionId = Nothing
			fldSeqId = Nothing
			fldImportName = String.Empty
			fldImportDateTime = Nothing
			fldDummy20 = String.Empty
		End Sub

		''' <summary>
		''' The MemberwiseClone result is narrowed to TARTIMSLGExt at run time, so this succeeds
		''' only on an instance of that type. It raises no notifications.
		''' </summary>
		Public Overridable Function ShallowClone() As TARTIMSLGExt
			Return MemberwiseClone()
		End Function

		''' <summary>
		''' Copies only the eight fields declared here. A new field stays at its default in the
		''' clone unless it is added here.
		''' </summary>
		Public Overridable Function DeepClone() As TARTIMSLGExt
			Dim lvClone As New TARTIMSLGExt
			lvClone.fldStatus = Me.fldStatus
			lvClone.fldBrandShortCode = Me.fldBrandShortCode
			lvClone.fldRegionCode = Me.fldRegionCode
			lvClone.fldVersionId = Me.fldVersionId
			lvClone.fldSeqId = Me.fldSeqId
			lvClone.fldImportName = Me.fldImportName
			lvClone.fldImportDateTime = Me.fldImportDateTime
			lvClone.fldDummy20 = Me.fldDummy20
			Return lvClone
		End Function

		''' <summary>
		''' Fields are joined with "|@|" in the fixed order that Deserialize reads back by index, so
		''' change both together. A string field that is Nothing is written as empty text. The date
		''' is written in the current culture's format.
		''' </summary>
		Public Overridable Function Serialize() As String
			Dim lvString As String = String.Empty
			lvString &= Me.fldStatus.ToString() & "|@|"
			lvString &= Me.fldBrandShortCode & "|@|"
			lvString &= Me.fldRegionCode & "|@|"
			lvString &= Me.fldVersionId.ToString() & "|@|"
			lvString &= Me.fldSeqId.ToString() & "|@|"
			lvString &= Me.fldImportName & "|@|"
			lvString &= Me.fldImportDateTime.ToString() & "|@|"
			lvString &= Me.fldDummy20 & "|@|"
			' For example, status 1, brand "AB", region "R", version 5, seq 2, name "N", date D
			' and an empty dummy give "1|@|AB|@|R|@|5|@|2|@|N|@|D|@|" once the last separator is
			' removed, which still splits into eight parts.
			lvString = lvString.Remove(lvString.Length - 3)
			Return lvString
		End Function

		''' <summary>
		''' Needs at least eight parts, or IndexOutOfRangeException is thrown, and extra parts are
		''' ignored. A string field containing "|@|" shifts every later part.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As TARTIMSLGExt
			Dim pStrArray() As String
			pStrArray = Split(pString, "|@|")
			' Numbers and the date are converted from text at run time. Empty or non-numeric text
			' throws InvalidCastException, and dates parse in the current culture. Earlier fields
			' stay changed if a later one fails.
			Me.fldStatus = pStrArray(0)
			Me.fldBrandShortCode = pStrArray(1)
			Me.fldRegionCode = pStrArray(2)
			Me.fldVersionId = pStrArray(3)
			Me.fldSeqId = pStrArray(4)
			Me.fldImportName = pStrArray(5)
			Me.fldImportDateTime = pStrArray(6)
			Me.fldDummy20 = pStrArray(7)
			Return Me
		End Function

		Public Function FillStruct() As STRUCT.TARTIMSLGStruct
			' Builds the struct from the current values without assigning on this object, so
			' nothing is notified.
			Return New STRUCT.TARTIMSLGStruct With {.fldStatus = Me.fldStatus, .fldBrandShortCode = Me.fldBrandShortCode, .fldRegionCode = Me.fldRegionCode, .fldVersionId = Me.fldVersionId, .fldSeqId = Me.fldSeqId, .fldImportName = Me.fldImportName, .fldImportDateTime = Me.fldImportDateTime, .fldDummy20 = Me.fldDummy20}
		End Function

		Public Sub FillType(pTARTIMSLGStruct As STRUCT.TARTIMSLGStruct)
			Me.fldStatus = pTARTIMSLGStruct.fldStatus
			Me.fldBrandShortCode = pTARTIMSLGStruct.fldBrandShortCode
			Me.fldRegionCode = pTARTIMSLGStruct.fldRegionCode
			Me.fldVersionId = pTARTIMSLGStruct.fldVersionId
			Me.fldSeqId = pTARTIMSLGStruct.fldSeqId
			Me.fldImportName = pTARTIMSLGStruct.fldImportName
			Me.fldImportDateTime = pTARTIMSLGStruct.fldImportDateTime
			Me.fldDummy20 = pTARTIMSLGStruct.fldDummy20
		End Sub

		''' <summary>
		''' Members are found on the late-bound target by name at run time. A missing one throws
		''' MissingMemberException after the earlier members were set.
		''' </summary>
		Public Sub FillStructThrift(ByRef pTARTIMSLGStruct As Object)
			pTARTIMSLGStruct.fldStatus = Me.fldStatus
			pTARTIMSLGStruct.fldBrandShortCode = Me.fldBrandShortCode
			pTARTIMSLGStruct.fldRegionCode = Me.fldRegionCode
			pTARTIMSLGStruct.fldVersionId = Me.fldVersionId
			pTARTIMSLGStruct.fldSeqId = Me.fldSeqId
			pTARTIMSLGStruct.fldImportName = Me.fldImportName
			pTARTIMSLGStruct.fldImportDateTime = Me.fldImportDateTime
			pTARTIMSLGStruct.fldDummy20 = Me.fldDummy20
		End Sub

		''' <summary>
		''' Each member read by name is converted to the property's type at run time and assigned
		''' through its setter.
		''' </summary>
		Public Sub FillTypeThrift(pTARTIMSLGStruct As Object)
			Me.fldStatus = pTARTIMSLGStruct.fldStatus
			Me.fldBrandShortCode = pTARTIMSLGStruct.fldBrandShortCode
			Me.fldRegionCode = pTARTIMSLGStruct.fldRegionCode
			Me.fldVersionId = pTARTIMSLGStruct.fldVersionId
			Me.fldSeqId = pTARTIMSLGStruct.fldSeqId
			Me.fldImportName = pTARTIMSLGStruct.fldImportName
			Me.fldImportDateTime = pTARTIMSLGStruct.fldImportDateTime
			Me.fldDummy20 = pTARTIMSLGStruct.fldDummy20
		End Sub
#End Region

	End Class
End Namespace
