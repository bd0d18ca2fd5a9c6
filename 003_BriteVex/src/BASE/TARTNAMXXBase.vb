' Holds five text fields whose setters each raise a change notification through GLBTypeBase. The
' object can be copied, written to a "|@|"-separated string and read back by position. It can also
' be copied to and from TARTNAMXXStruct, either typed or, in the Thrift variants, late bound. Each
' pair of methods lists the fields in the same order, so a new field must be added to both sides.
Imports WellaVan
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTNAMXXBase
    Inherits WellaVan.GLBTypeBase

#Region "Field Declarations"

	Private pvArticleName As String

	Private pvDescription1 As String

	Private pvDescription2 As String

	Private pvDescription3 As String

	Private pvDummy20 As String

#End Region

#Region "Property Definitions"

	''' <summary>
	''' Each setter notifies with its property name after storing, even when the value is unchanged.
	''' </summary>
	Public Overridable Property fldArticleName() As String
		Get
			Return pvArticleName
		End Get
		Set(ByVal Value As String)
			pvArticleName = Value
			MyBase.NotifyPropertyChanged("fldArticleName")
		End Set
	End Property

	Public Overridable Property fldDescription1() As String
		Get
			Return pvDescription1
		End Get
		Set(ByVal Value As String)
			pvDescription1 = Value
			MyBase.NotifyPropertyChanged("fldDescription1")
		End Set
	End Property

	Public Overridable Property fldDescription2() As String
		Get
			Return pvDescription2
		End Get
		Set(ByVal Value As String)
			pvDescription2 = Value
			MyBase.NotifyPropertyChanged("fldDescription2")
		End Set
	End Property

	Public Overridable Property fldDescription3() As String
		Get
			Return pvDescription3
		End Get
		Set(ByVal Value As String)
			pvDescription3 = Value
			MyBase.NotifyPropertyChanged("fldDescription3")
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
	''' Sets every field to String.Empty, and each assignment raises its own notification.
	''' </summary>
	Public Overrides Sub Clear()

		fldArticleName = String.Empty

		fldDescription1 = String.Empty

		fldDescription2 = String.Empty

		fldDescription3 = String.Empty

		fldDummy20 = String.Empty

	End Sub

#End Region

#Region "Clone Methods"

	Public Overridable Function ShallowClone() As TARTNAMXXExt

		' MemberwiseClone copies all fields, base ones included, and keeps this instance's runtime
		' type; the conversion to TARTNAMXXExt holds only when this instance is one.
		Return MyBase.MemberwiseClone

	End Function

	Public Overridable Function DeepClone() As EXT.TARTNAMXXExt

		' Copies through the setters, so the copy raises one notification per field; base-class
		' state is not copied.
		Dim pExt As New TARTNAMXXExt

        pExt.fldArticleName = fldArticleName
        pExt.fldDescription1 = fldDescription1
        pExt.fldDescription2 = fldDescription2
        pExt.fldDescription3 = fldDescription3
        pExt.fldDummy20 = fldDummy20

        Return pExt

	End Function

#End Region

#Region "Serialize and Deserialize Methods"

    ''' <summary>
    ''' Writes the five fields in this fixed order, separated by "|@|". Deserialize reads them by
    ''' position, so both lists must change together. A field that is Nothing is written as empty
    ''' text. No field may contain "|@|" or "|#|".
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim lvSerialize As String = String.Empty

        lvSerialize = lvSerialize & fldArticleName & "|@|"
        lvSerialize = lvSerialize & fldDescription1 & "|@|"
        lvSerialize = lvSerialize & fldDescription2 & "|@|"
        lvSerialize = lvSerialize & fldDescription3 & "|@|"
        lvSerialize = lvSerialize & fldDummy20 & "|@|"
        ' Five separators minus the last leave four, so Split yields five parts; for example, all
        ' fields empty gives "|@||@||@||@|".
        lvSerialize = lvSerialize.Remove(lvSerialize.Length - 3)

        Return lvSerialize

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTNAMXXExt

        ' Fewer than five parts throws IndexOutOfRangeException, and extra parts are ignored; all
        ' values are text, so no conversion can fail.
        Dim lvArrayReturn = Split(pString, "|@|")

        Me.fldArticleName = lvArrayReturn(0)
        Me.fldDescription1 = lvArrayReturn(1)
        Me.fldDescription2 = lvArrayReturn(2)
        Me.fldDescription3 = lvArrayReturn(3)
        Me.fldDummy20 = lvArrayReturn(4)

        ' Fills this object in place and returns it.
        Return Me

    End Function

#End Region

#Region "FillStruct and FillType Methods"

    ''' <summary>
    ''' Typed mirror of FillType, so a field added here must be added there too.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTNAMXXStruct

        Dim pTARTNAMXXStruct As New STRUCT.TARTNAMXXStruct
        pTARTNAMXXStruct.fldArticleName = Me.fldArticleName
        pTARTNAMXXStruct.fldDescription1 = Me.fldDescription1
        pTARTNAMXXStruct.fldDescription2 = Me.fldDescription2
        pTARTNAMXXStruct.fldDescription3 = Me.fldDescription3
        pTARTNAMXXStruct.fldDummy20 = Me.fldDummy20

        Return pTARTNAMXXStruct

    End Function

    ''' <summary>
    ''' Each assignment notifies, so loading raises five notifications.
    ''' </summary>
    Public Sub FillType(ByVal pTARTNAMXXStruct As STRUCT.TARTNAMXXStruct)

        fldArticleName = pTARTNAMXXStruct.fldArticleName
        fldDescription1 = pTARTNAMXXStruct.fldDescription1
        fldDescription2 = pTARTNAMXXStruct.fldDescription2
        fldDescription3 = pTARTNAMXXStruct.fldDescription3
        fldDummy20 = pTARTNAMXXStruct.fldDummy20

    End Sub

	''' <summary>
	''' Late bound: the members are found by name at run time, and a missing one fails only when
	''' this runs.
	''' </summary>
	Public Sub FillStructThrift(ByRef pTARTNAMXXStruct As Object)

		pTARTNAMXXStruct.fldArticleName = Me.fldArticleName
        pTARTNAMXXStruct.fldDescription1 = Me.fldDescription1
        pTARTNAMXXStruct.fldDescription2 = Me.fldDescription2
        pTARTNAMXXStruct.fldDescription3 = Me.fldDescription3
        pTARTNAMXXStruct.fldDummy20 = Me.fldDummy20

	End Sub

    Public Sub FillTypeThrift(ByVal pTARTNAMXXStruct As Object)

        ' Late-bound reads, converted to String at run time.
        fldArticleName = pTARTNAMXXStruct.fldArticleName
        fldDescription1 = pTARTNAMXXStruct.fldDescription1
        fldDescription2 = pTARTNAMXXStruct.fldDescription2
        fldDescription3 = pTARTNAMXXStruct.fldDescription3
        fldDummy20 = pTARTNAMXXStruct.fldDummy20

    End Sub

#End Region

End Class
End Namespace
