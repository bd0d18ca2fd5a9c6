' Holds ten fields whose setters each raise a change notification through the base GLBTypeBase.
' The object can be copied with ShallowClone or DeepClone. It can be flattened into a
' "|@|"-separated string and read back by position. It can also be copied to and from
' TARTLOGCHStruct, either with typed access or, in the Thrift variants, by late-bound member
' names. Serialize and Deserialize mirror each other field for field, as do FillStruct and
' FillType, so a field added to one must also be added to its partner.
Imports WellaVan
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTLOGCHBase
    Inherits WellaVan.GLBTypeBase

#Region "Field Declarations"

	Private pvUserName As String

	Private pvType As Int16

	Private pvRegion As String

	Private pvVersionNr As Int16

	Private pvArticleName As String

	Private pvActionValue As String

	Private pvOldValue As String

	Private pvNewValue As String

	Private pvDateTimeChange As DateTime

	Private pvDummy20 As String

#End Region

#Region "Property Definitions"

	''' <summary>
	''' Every setter stores the value and then notifies with the property's own name, even when the
	''' value did not change.
	''' </summary>
	Public Overridable Property fldUserName() As String
		Get
			Return pvUserName
		End Get
		Set(ByVal Value As String)
			pvUserName = Value
			MyBase.NotifyPropertyChanged("fldUserName")
		End Set
	End Property

	Public Overridable Property fldType() As Int16
		Get
			Return pvType
		End Get
		Set(ByVal Value As Int16)
			pvType = Value
			MyBase.NotifyPropertyChanged("fldType")
		End Set
	End Property

	Public Overridable Property fldRegion() As String
		Get
			Return pvRegion
		End Get
		Set(ByVal Value As String)
			pvRegion = Value
			MyBase.NotifyPropertyChanged("fldRegion")
		End Set
	End Property

	Public Overridable Property fldVersionNr() As Int16
		Get
			Return pvVersionNr
		End Get
		Set(ByVal Value As Int16)
			pvVersionNr = Value
			MyBase.NotifyPropertyChanged("fldVersionNr")
		End Set
	End Property

	Public Overridable Property fldArticleName() As String
		Get
			Return pvArticleName
		End Get
		Set(ByVal Value As String)
			pvArticleName = Value
			MyBase.NotifyPropertyChanged("fldArticleName")
		End Set
	End Property

	Public Overridable Property fldActionValue() As String
		Get
			Return pvActionValue
		End Get
		Set(ByVal Value As String)
			pvActionValue = Value
			MyBase.NotifyPropertyChanged("fldActionValue")
		End Set
	End Property

	Public Overridable Property fldOldValue() As String
		Get
			Return pvOldValue
		End Get
		Set(ByVal Value As String)
			pvOldValue = Value
			MyBase.NotifyPropertyChanged("fldOldValue")
		End Set
	End Property

	Public Overridable Property fldNewValue() As String
		Get
			Return pvNewValue
		End Get
		Set(ByVal Value As String)
			pvNewValue = Value
			MyBase.NotifyPropertyChanged("fldNewValue")
		End Set
	End Property

	Public Overridable Property fldDateTimeChange() As DateTime
		Get
			Return pvDateTimeChange
		End Get
		Set(ByVal Value As DateTime)
			pvDateTimeChange = Value
			MyBase.NotifyPropertyChanged("fldDateTimeChange")
		End Set
	End Property

	Public Overridable Property fldDummy20() As String
		Get
			Return pvDummy20
		End Get
		Set(ByVal Value As String)
			pvDummy20 = Value
			MyBase.NotifyPropertyChanged("fldDummy20")
		End Set
	End Property

#End Region

#Region "Clear Method"

	''' <summary>
	''' Resets every field to its empty value, and each assignment raises its own notification.
	''' String fields become String.Empty.
	''' </summary>
	Public Overrides Sub Clear()

        fldUserName = String.Empty

        fldType = 0

        fldRegion = String.Empty

        fldVersionNr = 0

        fldArticleName = String.Empty

        fldActionValue = String.Empty

        fldOldValue = String.Empty

        fldNewValue = String.Empty

        ' DateTime is a value type, so its minimum value serves as the cleared state.
        fldDateTimeChange = DateTime.MinValue

        fldDummy20 = String.Empty

    End Sub

#End Region

#Region "Clone Methods"

	Public Overridable Function ShallowClone() As TARTLOGCHExt

		' MemberwiseClone keeps this instance's runtime type and copies every field, including
		' those of the base class. The result converts to TARTLOGCHExt only when this instance is
		' one. Strings are immutable, so the copy and the original cannot change each other's
		' text.
		Return MyBase.MemberwiseClone

	End Function

	Public Overridable Function DeepClone() As EXT.TARTLOGCHExt

		' Copies through the setters, so the new object raises one notification per field; state
		' held only in the base class is not copied.
		Dim pExt As New TARTLOGCHExt

        pExt.fldUserName = fldUserName
        pExt.fldType = fldType
        pExt.fldRegion = fldRegion
        pExt.fldVersionNr = fldVersionNr
        pExt.fldArticleName = fldArticleName
        pExt.fldActionValue = fldActionValue
        pExt.fldOldValue = fldOldValue
        pExt.fldNewValue = fldNewValue
        pExt.fldDateTimeChange = fldDateTimeChange
        pExt.fldDummy20 = fldDummy20

        Return pExt

	End Function

#End Region

#Region "Serialize and Deserialize Methods"

    ''' <summary>
    ''' Writes the ten fields in this fixed order, separated by "|@|". Deserialize reads them back
    ''' by position, so both lists must change together. A string field that is Nothing is written
    ''' as empty text. No field may contain "|@|" or "|#|", or the parts shift when split.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim lvSerialize As String = String.Empty

        lvSerialize = lvSerialize & fldUserName & "|@|"
        ' Numbers are written as plain digits, for example 12, and Deserialize converts them back
        ' to Int16.
        lvSerialize = lvSerialize & fldType.ToString & "|@|"
        lvSerialize = lvSerialize & fldRegion & "|@|"
        lvSerialize = lvSerialize & fldVersionNr.ToString & "|@|"
        lvSerialize = lvSerialize & fldArticleName & "|@|"
        lvSerialize = lvSerialize & fldActionValue & "|@|"
        lvSerialize = lvSerialize & fldOldValue & "|@|"
        lvSerialize = lvSerialize & fldNewValue & "|@|"
        ' Written in the current culture's default date format, which has no fractions of a
        ' second. Deserialize parses it with the current culture, so the round trip keeps whole
        ' seconds only and needs the same culture on both sides.
        lvSerialize = lvSerialize & fldDateTimeChange.ToString & "|@|"
        lvSerialize = lvSerialize & fldDummy20 & "|@|"
        ' Ten fields give ten separators, and cutting the last three characters leaves nine, so
        ' Split later yields exactly ten parts.
        lvSerialize = lvSerialize.Remove(lvSerialize.Length - 3)

        Return lvSerialize

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTLOGCHExt

        ' Parts are read by index: fewer than ten parts throws IndexOutOfRangeException, and extra
        ' parts are ignored.
        Dim lvArrayReturn = Split(pString, "|@|")

        Me.fldUserName = lvArrayReturn(0)
        ' The text is converted to Int16 implicitly, so text that is not a number in range, such
        ' as "abc" or "40000", throws.
        Me.fldType = lvArrayReturn(1)
        Me.fldRegion = lvArrayReturn(2)
        Me.fldVersionNr = lvArrayReturn(3)
        Me.fldArticleName = lvArrayReturn(4)
        Me.fldActionValue = lvArrayReturn(5)
        Me.fldOldValue = lvArrayReturn(6)
        Me.fldNewValue = lvArrayReturn(7)
        Me.fldDateTimeChange = lvArrayReturn(8)
        Me.fldDummy20 = lvArrayReturn(9)

        ' Returns this same object, filled in place; the conversion to TARTLOGCHExt holds only
        ' when this instance is one.
        Return Me

    End Function

#End Region

#Region "FillStruct and FillType Methods"

    ''' <summary>
    ''' Typed counterpart of FillType, and both must list the same fields.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTLOGCHStruct

        Dim pTARTLOGCHStruct As New STRUCT.TARTLOGCHStruct
        pTARTLOGCHStruct.fldUserName = Me.fldUserName
        pTARTLOGCHStruct.fldType = Me.fldType
        pTARTLOGCHStruct.fldRegion = Me.fldRegion
        pTARTLOGCHStruct.fldVersionNr = Me.fldVersionNr
        pTARTLOGCHStruct.fldArticleName = Me.fldArticleName
        pTARTLOGCHStruct.fldActionValue = Me.fldActionValue
        pTARTLOGCHStruct.fldOldValue = Me.fldOldValue
        pTARTLOGCHStruct.fldNewValue = Me.fldNewValue
        pTARTLOGCHStruct.fldDateTimeChange = Me.fldDateTimeChange
        pTARTLOGCHStruct.fldDummy20 = Me.fldDummy20

        Return pTARTLOGCHStruct

    End Function

    ''' <summary>
    ''' Each assignment goes through a setter, so loading a structure raises ten notifications.
    ''' </summary>
    Public Sub FillType(ByVal pTARTLOGCHStruct As STRUCT.TARTLOGCHStruct)

        fldUserName = pTARTLOGCHStruct.fldUserName
        fldType = pTARTLOGCHStruct.fldType
        fldRegion = pTARTLOGCHStruct.fldRegion
        fldVersionNr = pTARTLOGCHStruct.fldVersionNr
        fldArticleName = pTARTLOGCHStruct.fldArticleName
        fldActionValue = pTARTLOGCHStruct.fldActionValue
        fldOldValue = pTARTLOGCHStruct.fldOldValue
        fldNewValue = pTARTLOGCHStruct.fldNewValue
        fldDateTimeChange = pTARTLOGCHStruct.fldDateTimeChange
        fldDummy20 = pTARTLOGCHStruct.fldDummy20

    End Sub

	''' <summary>
	''' The argument is late bound: member names are looked up at run time, so an object that lacks
	''' one of these ten members fails only when this runs.
	''' </summary>
	Public Sub FillStructThrift(ByRef pTARTLOGCHStruct As Object)

		pTARTLOGCHStruct.fldUserName = Me.fldUserName
        pTARTLOGCHStruct.fldType = Me.fldType
        pTARTLOGCHStruct.fldRegion = Me.fldRegion
        pTARTLOGCHStruct.fldVersionNr = Me.fldVersionNr
        pTARTLOGCHStruct.fldArticleName = Me.fldArticleName
        pTARTLOGCHStruct.fldActionValue = Me.fldActionValue
        pTARTLOGCHStruct.fldOldValue = Me.fldOldValue
        pTARTLOGCHStruct.fldNewValue = Me.fldNewValue
        pTARTLOGCHStruct.fldDateTimeChange = Me.fldDateTimeChange
        pTARTLOGCHStruct.fldDummy20 = Me.fldDummy20

	End Sub

    Public Sub FillTypeThrift(ByVal pTARTLOGCHStruct As Object)

        ' Late-bound reads, with each value converted to the property's type at run time, so a
        ' value that cannot convert throws here.
        fldUserName = pTARTLOGCHStruct.fldUserName
        fldType = pTARTLOGCHStruct.fldType
        fldRegion = pTARTLOGCHStruct.fldRegion
        fldVersionNr = pTARTLOGCHStruct.fldVersionNr
        fldArticleName = pTARTLOGCHStruct.fldArticleName
        fldActionValue = pTARTLOGCHStruct.fldActionValue
        fldOldValue = pTARTLOGCHStruct.fldOldValue
        fldNewValue = pTARTLOGCHStruct.fldNewValue
        fldDateTimeChange = pTARTLOGCHStruct.fldDateTimeChange
        fldDummy20 = pTARTLOGCHStruct.fldDummy20

    End Sub

#End Region

End Class
End Namespace
