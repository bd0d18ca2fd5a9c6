' Holds one header record of thirteen typed values and converts it between four forms: a
' "|@|"-delimited string, a STRUCT.TARTIMHDRStruct, a late-bound object, and a copy of itself.
' Each setter stores its backing field and then calls NotifyPropertyChanged from GLBTypeBase with
' the property name. Because of this, Clear, Deserialize, FillType and FillTypeThrift each raise
' one notification per field. Serialize writes the fields in a fixed order that Deserialize reads
' back by position, so the two must change together. The collection classes join these element
' strings with "|#|". ShallowClone and Deserialize convert Me to EXT.TARTImhdrExt, so they work
' only when the instance is that type or derives from it.
Imports System.Xml.Serialization
Imports BriteVex.BAS
Imports BriteVex.FLS
Imports BriteVex.TBL
Imports WellaVan.TBL
Imports WellaVan.FLS
Imports WellaVan.BAS

Namespace BASE
<Serializable()>
Public Class TARTIMHDRBase
	Inherits WellaVan.GLBTypeBase
	Public Overridable Property fldBrand As String
		Get
			Return pvBrand
		End Get
		Set(ByVal Value As String)
			pvBrand = Value
			NotifyPropertyChanged("fldBrand")
		End Set
	End Property
	Private pvBrand As String
	Public Overridable Property fldHeaderNormalized As String
		Get
			Return pvHeaderNormalized
		End Get
		Set(ByVal Value As String)
			pvHeaderNormalized = Value
			NotifyPropertyChanged("fldHeaderNormalized")
		End Set
	End Property
	Private pvHeaderNormalized As String
	Public Overridable Property fldSupplierPointerTable As String
		Get
			Return pvSupplierPointerTable
		End Get
		Set(ByVal Value As String)
			pvSupplierPointerTable = Value
			NotifyPropertyChanged("fldSupplierPointerTable")
		End Set
	End Property
	Private pvSupplierPointerTable As String
	Public Overridable Property fldSupplierPointerCd As String
		Get
			Return pvSupplierPointerCd
		End Get
		Set(ByVal Value As String)
			pvSupplierPointerCd = Value
			NotifyPropertyChanged("fldSupplierPointerCd")
		End Set
	End Property
	Private pvSupplierPointerCd As String
	Public Overridable Property fldSupplierPointerId As Long
		Get
			Return pvSupplierPointerId
		End Get
		Set(ByVal Value As Long)
			pvSupplierPointerId = Value
			NotifyPropertyChanged("fldSupplierPointerId")
		End Set
	End Property
	Private pvSupplierPointerId As Long
	Public Overridable Property fldHeaderSource As String
		Get
			Return pvHeaderSource
		End Get
		Set(ByVal Value As String)
			pvHeaderSource = Value
			NotifyPropertyChanged("fldHeaderSource")
		End Set
	End Property
	Private pvHeaderSource As String
	Public Overridable Property fldFileName As String
		Get
			Return pvFileName
		End Get
		Set(ByVal Value As String)
			pvFileName = Value
			NotifyPropertyChanged("fldFileName")
		End Set
	End Property
	Private pvFileName As String
	Public Overridable Property fldTableName As String
		Get
			Return pvTableName
		End Get
		Set(ByVal Value As String)
			pvTableName = Value
			NotifyPropertyChanged("fldTableName")
		End Set
	End Property
	Private pvTableName As String
	Public Overridable Property fldRowOffset As Short
		Get
			Return pvRowOffset
		End Get
		Set(ByVal Value As Short)
			pvRowOffset = Value
			NotifyPropertyChanged("fldRowOffset")
		End Set
	End Property
	Private pvRowOffset As Short
	Public Overridable Property fldKeyIndex As String
		Get
			Return pvKeyIndex
		End Get
		Set(ByVal Value As String)
			pvKeyIndex = Value
			NotifyPropertyChanged("fldKeyIndex")
		End Set
	End Property
	Private pvKeyIndex As String
	Public Overridable Property fldFileType As String
		Get
			Return pvFileType
		End Get
		Set(ByVal Value As String)
			pvFileType = Value
			NotifyPropertyChanged("fldFileType")
		End Set
	End Property
	Private pvFileType As String
	Public Overridable Property fldDate As Date
		Get
			Return pvDate
		End Get
		Set(ByVal Value As Date)
			pvDate = Value
			NotifyPropertyChanged("fldDate")
		End Set
	End Property
	Private pvDate As Date
	Public Overridable Property fldDummy200 As String
		Get
			Return pvDummy200
		End Get
		Set(ByVal Value As String)
			pvDummy200 = Value
			NotifyPropertyChanged("fldDummy200")
		End Set
	End Property
	Private pvDummy200 As String
	''' <summary>
	''' Resets every field through its setter, so one notification fires per field. Strings become
	''' empty rather than Nothing.
	''' </summary>
	Public Overrides Sub Clear()
		'initialise all properties
		fldBrand = String.Empty
		fldHeaderNormalized = String.Empty
		fldSupplierPointerTable = String.Empty
		fldSupplierPointerCd = String.Empty
		fldSupplierPointerId = 0
		fldHeaderSource = String.Empty
		fldFileName = String.Empty
		fldTableName = String.Empty
		fldRowOffset = 0
		fldKeyIndex = String.Empty
		fldFileType = String.Empty
		' A Date is a value type, so Nothing here gives Date.MinValue rather than an empty value,
		' and Serialize still writes it out as a date.
		fldDate = Nothing
		fldDummy200 = String.Empty

	End Sub

	'ShallowClone overridable function Clone all property values from TARTIMHDRExt to new TARTIMHDRExt instantiation
	Public Overridable Function ShallowClone() As EXT.TARTImhdrExt
		Dim cloneTARTIMHDR As EXT.TARTImhdrExt
		' MemberwiseClone copies every field of the object, including those declared in
		' GLBTypeBase, without calling any setter, so no notification fires. The Object result is
		' converted to EXT.TARTImhdrExt, which throws InvalidCastException if this instance is not
		' one. The thirteen properties hold only strings and value types, so assigning one on the
		' copy leaves the original unchanged.
		cloneTARTIMHDR = MemberwiseClone()
		Return cloneTARTIMHDR
	
	End Function

	'DeepClone overridable function Clone all property values from TARTIMHDRExt to new TARTIMHDRExt instantiation
	Public Overridable Function DeepClone() As EXT.TARTImhdrExt
		' Builds a new instance and copies only the thirteen properties through their setters, so
		' each raises a notification on the clone. Unlike ShallowClone, it carries over no state
		' kept in GLBTypeBase.
		Dim cloneTARTIMHDR As New EXT.TARTImhdrExt
		cloneTARTIMHDR.fldBrand = fldBrand
		cloneTARTIMHDR.fldHeaderNormalized = fldHeaderNormalized
		cloneTARTIMHDR.fldSupplierPointerTable = fldSupplierPointerTable
		cloneTARTIMHDR.fldSupplierPointerCd = fldSupplierPointerCd
		cloneTARTIMHDR.fldSupplierPointerId = fldSupplierPointerId
		cloneTARTIMHDR.fldHeaderSource = fldHeaderSource
		cloneTARTIMHDR.fldFileName = fldFileName
		cloneTARTIMHDR.fldTableName = fldTableName
		cloneTARTIMHDR.fldRowOffset = fldRowOffset
		cloneTARTIMHDR.fldKeyIndex = fldKeyIndex
		cloneTARTIMHDR.fldFileType = fldFileType
		cloneTARTIMHDR.fldDate = fldDate
		cloneTARTIMHDR.fldDummy200 = fldDummy200
	
		Return cloneTARTIMHDR

	End Function

	'Serialize all properties of TARTIMHDRExt as single String and members separated by "|@|"
	Public Overridable Function Serialize() As String

		Dim sScriptStr As String = String.Empty
		' A string field that is Nothing is written as empty text. A value containing "|@|" splits
		' into extra fields when read back.
		sScriptStr = sScriptStr & fldBrand & "|@|"
		sScriptStr = sScriptStr & fldHeaderNormalized & "|@|"
		sScriptStr = sScriptStr & fldSupplierPointerTable & "|@|"
		sScriptStr = sScriptStr & fldSupplierPointerCd & "|@|"
		' The numbers and the date are written with ToString, which follows the current culture,
		' so Deserialize must run under a culture that parses the same text.
		sScriptStr = sScriptStr & fldSupplierPointerId.ToString & "|@|"
		sScriptStr = sScriptStr & fldHeaderSource & "|@|"
		sScriptStr = sScriptStr & fldFileName & "|@|"
		sScriptStr = sScriptStr & fldTableName & "|@|"
		sScriptStr = sScriptStr & fldRowOffset.ToString & "|@|"
		sScriptStr = sScriptStr & fldKeyIndex & "|@|"
		sScriptStr = sScriptStr & fldFileType & "|@|"
		sScriptStr = sScriptStr & fldDate.ToString & "|@|"
		sScriptStr = sScriptStr & fldDummy200 & "|@|"
	
		' Each of the 13 fields was followed by "|@|", so dropping the last three characters
		' leaves 12 separators, and Split later yields exactly 13 pieces, indices 0 to 12. With
		' all strings empty and numbers zero, the text begins "|@||@||@||@|0|@|".
		sScriptStr = sScriptStr.Remove(sScriptStr.Length - 3)

		Return sScriptStr

	End Function

	'Deserialize String pString and split on Pipe characters to populate the properties of object 
	Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTImhdrExt
		' Split with a string delimiter matches the whole "|@|" sequence. If fewer than 13 pieces
		' arrive, IndexOutOfRangeException stops the method with the earlier fields already
		' overwritten, and pieces past index 12 are ignored.
		Dim members() As String = Split(pString, "|@|")
		fldBrand = members(0)
		fldHeaderNormalized = members(1)
		fldSupplierPointerTable = members(2)
		fldSupplierPointerCd = members(3)
		' Implicit text-to-Long conversion: "42" becomes 42, while empty or non-numeric text
		' throws InvalidCastException.
		fldSupplierPointerId = members(4)
		fldHeaderSource = members(5)
		fldFileName = members(6)
		fldTableName = members(7)
		' Text outside -32768 to 32767 throws OverflowException when converted to Short.
		fldRowOffset = members(8)
		fldKeyIndex = members(9)
		fldFileType = members(10)
		' The text is converted to Date under the current culture, so it must be in a form that
		' culture accepts, such as the output of Serialize on the same settings.
		fldDate = members(11)
		fldDummy200 = members(12)
	
		' Returns this same instance, converted to EXT.TARTImhdrExt, so the call can be chained.
		Return Me
	End Function
	Public Function FillStruct() As STRUCT.TARTIMHDRStruct
		' Copies the current values into a new struct in one initializer; this object is not
		' changed and no notification fires.
		Dim returnTARTIMHDR As New STRUCT.TARTIMHDRStruct With {.fldBrand = fldBrand, .fldHeaderNormalized = fldHeaderNormalized, .fldSupplierPointerTable = fldSupplierPointerTable, .fldSupplierPointerCd = fldSupplierPointerCd, .fldSupplierPointerId = fldSupplierPointerId, .fldHeaderSource = fldHeaderSource, .fldFileName = fldFileName, .fldTableName = fldTableName, .fldRowOffset = fldRowOffset, .fldKeyIndex = fldKeyIndex, .fldFileType = fldFileType, .fldDate = fldDate, .fldDummy200 = fldDummy200}
		Return returnTARTIMHDR
	End Function
	''' <summary>
	''' The reverse of FillStruct: every field is overwritten through its setter, one notification
	''' each.
	''' </summary>
	Public Sub FillType(ByVal pTARTIMHDRStruct As STRUCT.TARTIMHDRStruct)
		fldBrand = pTARTIMHDRStruct.fldBrand
		fldHeaderNormalized = pTARTIMHDRStruct.fldHeaderNormalized
		fldSupplierPointerTable = pTARTIMHDRStruct.fldSupplierPointerTable
		fldSupplierPointerCd = pTARTIMHDRStruct.fldSupplierPointerCd
		fldSupplierPointerId = pTARTIMHDRStruct.fldSupplierPointerId
		fldHeaderSource = pTARTIMHDRStruct.fldHeaderSource
		fldFileName = pTARTIMHDRStruct.fldFileName
		fldTableName = pTARTIMHDRStruct.fldTableName
		fldRowOffset = pTARTIMHDRStruct.fldRowOffset
		fldKeyIndex = pTARTIMHDRStruct.fldKeyIndex
		fldFileType = pTARTIMHDRStruct.fldFileType
		fldDate = pTARTIMHDRStruct.fldDate
		fldDummy200 = pTARTIMHDRStruct.fldDummy200
	End Sub
	''' <summary>
	''' The target is typed Object, so each member is found by name at run time through late
	''' binding. A target lacking one of these members throws MissingMemberException at that line,
	''' after the earlier members were already set.
	''' </summary>
	Public Sub FillStructThrift(ByRef pTARTIMHDRStruct As Object)
		pTARTIMHDRStruct.fldBrand = fldBrand
		pTARTIMHDRStruct.fldHeaderNormalized = fldHeaderNormalized
		pTARTIMHDRStruct.fldSupplierPointerTable = fldSupplierPointerTable
		pTARTIMHDRStruct.fldSupplierPointerCd = fldSupplierPointerCd
		pTARTIMHDRStruct.fldSupplierPointerId = fldSupplierPointerId
		pTARTIMHDRStruct.fldHeaderSource = fldHeaderSource
		pTARTIMHDRStruct.fldFileName = fldFileName
		pTARTIMHDRStruct.fldTableName = fldTableName
		pTARTIMHDRStruct.fldRowOffset = fldRowOffset
		pTARTIMHDRStruct.fldKeyIndex = fldKeyIndex
		pTARTIMHDRStruct.fldFileType = fldFileType
		pTARTIMHDRStruct.fldDate = fldDate
		pTARTIMHDRStruct.fldDummy200 = fldDummy200
	End Sub
	''' <summary>
	''' Reads each member by name at run time and converts it to the property's type, so a missing
	''' member or an unconvertible value throws partway through, with earlier fields already
	''' updated.
	''' </summary>
	Public Sub FillTypeThrift(ByVal pTARTIMHDRStruct As Object)
		fldBrand = pTARTIMHDRStruct.fldBrand
		fldHeaderNormalized = pTARTIMHDRStruct.fldHeaderNormalized
		fldSupplierPointerTable = pTARTIMHDRStruct.fldSupplierPointerTable
		fldSupplierPointerCd = pTARTIMHDRStruct.fldSupplierPointerCd
		fldSupplierPointerId = pTARTIMHDRStruct.fldSupplierPointerId
		fldHeaderSource = pTARTIMHDRStruct.fldHeaderSource
		fldFileName = pTARTIMHDRStruct.fldFileName
		fldTableName = pTARTIMHDRStruct.fldTableName
		fldRowOffset = pTARTIMHDRStruct.fldRowOffset
		fldKeyIndex = pTARTIMHDRStruct.fldKeyIndex
		fldFileType = pTARTIMHDRStruct.fldFileType
		fldDate = pTARTIMHDRStruct.fldDate
		fldDummy200 = pTARTIMHDRStruct.fldDummy200
	End Sub
End Class
End Namespace
