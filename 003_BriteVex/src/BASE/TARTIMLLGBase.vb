' Holds one record of seven typed values and converts it between a "|@|"-delimited string, a
' STRUCT.TARTIMLLGStruct, a late-bound object, and a copy of itself, following the same pattern as
' TARTIMHDRBase. Each setter stores its backing field and then calls NotifyPropertyChanged with
' the property name. Serialize writes fields in a fixed order that Deserialize reads back by
' index, so both must change together. ShallowClone and Deserialize convert Me to
' EXT.TARTIMLLGExt, so the instance must be that type or derive from it.
Imports System.Xml.Serialization
Imports BriteVex.BAS
Imports BriteVex.FLS
Imports BriteVex.TBL
Imports WellaVan.TBL
Imports WellaVan.FLS
Imports WellaVan.BAS

Namespace BASE
<Serializable()>
Public Class TARTIMLLGBase
	Inherits WellaVan.GLBTypeBase
	Public Overridable Property fldStatus As Short
		Get
			Return pvStatus
		End Get
		Set(ByVal Value As Short)
			pvStatus = Value
			NotifyPropertyChanged("fldStatus")
		End Set
	End Property
	Private pvStatus As Short
	Public Overridable Property fldBrandShortCode As String
		Get
			Return pvBrandShortCode
		End Get
		Set(ByVal Value As String)
			pvBrandShortCode = Value
			NotifyPropertyChanged("fldBrandShortCode")
		End Set
	End Property
	Private pvBrandShortCode As String
	Public Overridable Property fldLanguageCode As String
		Get
			Return pvLanguageCode
		End Get
		Set(ByVal Value As String)
			pvLanguageCode = Value
			NotifyPropertyChanged("fldLanguageCode")
		End Set
	End Property
	Private pvLanguageCode As String
	Public Overridable Property fldImportName As String
		Get
			Return pvImportName
		End Get
		Set(ByVal Value As String)
			pvImportName = Value
			NotifyPropertyChanged("fldImportName")
		End Set
	End Property
	Private pvImportName As String
	Public Overridable Property fldImportDateTime As Date
		Get
			Return pvImportDateTime
		End Get
		Set(ByVal Value As Date)
			pvImportDateTime = Value
			NotifyPropertyChanged("fldImportDateTime")
		End Set
	End Property
	Private pvImportDateTime As Date
	Public Overridable Property fldVersion As Long
		Get
			Return pvVersion
		End Get
		Set(ByVal Value As Long)
			pvVersion = Value
			NotifyPropertyChanged("fldVersion")
		End Set
	End Property
	Private pvVersion As Long
	Public Overridable Property fldDummy12 As String
		Get
			Return pvDummy12
		End Get
		Set(ByVal Value As String)
			pvDummy12 = Value
			NotifyPropertyChanged("fldDummy12")
		End Set
	End Property
	Private pvDummy12 As String
	''' <summary>
	''' Resets every field through its setter, so one notification fires per field. Strings become
	''' empty rather than Nothing.
	''' </summary>
	Public Overrides Sub Clear()
		'initialise all properties
		fldStatus = 0
		fldBrandShortCode = String.Empty
		fldLanguageCode = String.Empty
		fldImportName = String.Empty
		' Nothing on a Date gives Date.MinValue, which Serialize still writes as a date.
		fldImportDateTime = Nothing
		fldVersion = 0
		fldDummy12 = String.Empty

	End Sub

	'ShallowClone overridable function Clone all property values from TARTIMLLGExt to new TARTIMLLGExt instantiation
	Public Overridable Function ShallowClone() As EXT.TARTIMLLGExt
		Dim cloneTARTIMLLG As EXT.TARTIMLLGExt
		' Copies every field, including GLBTypeBase's, without setters or notifications; it throws
		' InvalidCastException if this instance is not an EXT.TARTIMLLGExt.
		cloneTARTIMLLG = MemberwiseClone()
		Return cloneTARTIMLLG
	
	End Function

	'DeepClone overridable function Clone all property values from TARTIMLLGExt to new TARTIMLLGExt instantiation
	Public Overridable Function DeepClone() As EXT.TARTIMLLGExt
		' Copies only the seven properties through setters, each raising a notification on the
		' clone, and carries over no GLBTypeBase state.
		Dim cloneTARTIMLLG As New EXT.TARTIMLLGExt
		cloneTARTIMLLG.fldStatus = fldStatus
		cloneTARTIMLLG.fldBrandShortCode = fldBrandShortCode
		cloneTARTIMLLG.fldLanguageCode = fldLanguageCode
		cloneTARTIMLLG.fldImportName = fldImportName
		cloneTARTIMLLG.fldImportDateTime = fldImportDateTime
		cloneTARTIMLLG.fldVersion = fldVersion
		cloneTARTIMLLG.fldDummy12 = fldDummy12
	
		Return cloneTARTIMLLG

	End Function

	'Serialize all properties of TARTIMLLGExt as single String and members separated by "|@|"
	Public Overridable Function Serialize() As String

		Dim sScriptStr As String = String.Empty
		' The numbers and the date are written with ToString under the current culture, which
		' Deserialize must match to parse them back.
		sScriptStr = sScriptStr & fldStatus.ToString & "|@|"
		' A string field that is Nothing is written as empty text. A value containing "|@|" splits
		' into extra fields when read back.
		sScriptStr = sScriptStr & fldBrandShortCode & "|@|"
		sScriptStr = sScriptStr & fldLanguageCode & "|@|"
		sScriptStr = sScriptStr & fldImportName & "|@|"
		sScriptStr = sScriptStr & fldImportDateTime.ToString & "|@|"
		sScriptStr = sScriptStr & fldVersion.ToString & "|@|"
		sScriptStr = sScriptStr & fldDummy12 & "|@|"
	
		' Seven fields leave six separators once the trailing "|@|" is dropped, so Split yields
		' seven pieces. With defaults, the text starts "0|@||@||@||@|", followed by the MinValue
		' date and "|@|0|@|".
		sScriptStr = sScriptStr.Remove(sScriptStr.Length - 3)

		Return sScriptStr

	End Function

	'Deserialize String pString and split on Pipe characters to populate the properties of object 
	Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTIMLLGExt
		' If fewer than seven pieces arrive, IndexOutOfRangeException stops the method after the
		' earlier fields were overwritten; extra pieces are ignored.
		Dim members() As String = Split(pString, "|@|")
		' Converted to Short: empty or non-numeric text throws InvalidCastException, and values
		' outside -32768 to 32767 throw OverflowException.
		fldStatus = members(0)
		fldBrandShortCode = members(1)
		fldLanguageCode = members(2)
		fldImportName = members(3)
		' Converted to Date under the current culture.
		fldImportDateTime = members(4)
		' Implicit Long conversion; empty text throws InvalidCastException.
		fldVersion = members(5)
		fldDummy12 = members(6)
	
		Return Me
	End Function
	Public Function FillStruct() As STRUCT.TARTIMLLGStruct
		' Copies the values into a new struct; this object is unchanged and raises no
		' notification.
		Dim returnTARTIMLLG As New STRUCT.TARTIMLLGStruct With {.fldStatus = fldStatus, .fldBrandShortCode = fldBrandShortCode, .fldLanguageCode = fldLanguageCode, .fldImportName = fldImportName, .fldImportDateTime = fldImportDateTime, .fldVersion = fldVersion, .fldDummy12 = fldDummy12}
		Return returnTARTIMLLG
	End Function
	''' <summary>
	''' Overwrites every field through its setter, one notification each.
	''' </summary>
	Public Sub FillType(ByVal pTARTIMLLGStruct As STRUCT.TARTIMLLGStruct)
		fldStatus = pTARTIMLLGStruct.fldStatus
		fldBrandShortCode = pTARTIMLLGStruct.fldBrandShortCode
		fldLanguageCode = pTARTIMLLGStruct.fldLanguageCode
		fldImportName = pTARTIMLLGStruct.fldImportName
		fldImportDateTime = pTARTIMLLGStruct.fldImportDateTime
		fldVersion = pTARTIMLLGStruct.fldVersion
		fldDummy12 = pTARTIMLLGStruct.fldDummy12
	End Sub
	''' <summary>
	''' Late-bound by member name; a missing member throws MissingMemberException after the earlier
	''' assignments took effect.
	''' </summary>
	Public Sub FillStructThrift(ByRef pTARTIMLLGStruct As Object)
		pTARTIMLLGStruct.fldStatus = fldStatus
		pTARTIMLLGStruct.fldBrandShortCode = fldBrandShortCode
		pTARTIMLLGStruct.fldLanguageCode = fldLanguageCode
		pTARTIMLLGStruct.fldImportName = fldImportName
		pTARTIMLLGStruct.fldImportDateTime = fldImportDateTime
		pTARTIMLLGStruct.fldVersion = fldVersion
		pTARTIMLLGStruct.fldDummy12 = fldDummy12
	End Sub
	''' <summary>
	''' Reads by name and converts at run time; a failure leaves earlier fields already updated.
	''' </summary>
	Public Sub FillTypeThrift(ByVal pTARTIMLLGStruct As Object)
		fldStatus = pTARTIMLLGStruct.fldStatus
		fldBrandShortCode = pTARTIMLLGStruct.fldBrandShortCode
		fldLanguageCode = pTARTIMLLGStruct.fldLanguageCode
		fldImportName = pTARTIMLLGStruct.fldImportName
		fldImportDateTime = pTARTIMLLGStruct.fldImportDateTime
		fldVersion = pTARTIMLLGStruct.fldVersion
		fldDummy12 = pTARTIMLLGStruct.fldDummy12
	End Sub
End Class
End Namespace
