' Holds one record of six typed fields, including a start date, and moves their values between
' this object, a "|@|"-separated string, a typed structure and any late-bound object with matching
' member names. Serialize and Deserialize depend on the same field order, and every setter calls
' NotifyPropertyChanged with its own property name. ShallowClone and Deserialize return the
' instance itself as BriteVex.EXT.TARTBomsTExt, so that is the runtime type they require.
Imports WellaVan

Namespace BASE
<Serializable()> _
Public Class TARTBOMSTBase
    Inherits WellaVan.GLBTypeBase
    ''' <summary>
    ''' Each setter stores the value and then passes the property name as a string to
    ''' NotifyPropertyChanged, so the string must be kept equal to the property name.
    ''' </summary>
    Private pvPointerTable As String
    Public Overridable Property fldPointerTable() As String
        Get
            Return pvPointerTable
        End Get
        Set(value As String)
            pvPointerTable = value
            NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property
    Private pvPointerCd As String
    Public Overridable Property fldPointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(value As String)
            pvPointerCd = value
            NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property
    Private pvPointerId As Long
    Public Overridable Property fldPointerId() As Long
        Get
            Return pvPointerId
        End Get
        Set(value As Long)
            pvPointerId = value
            NotifyPropertyChanged("fldPointerId")
        End Set
    End Property
    Private pvBomId As Long
    Public Overridable Property fldBomId() As Long
        Get
            Return pvBomId
        End Get
        Set(value As Long)
            pvBomId = value
            NotifyPropertyChanged("fldBomId")
        End Set
    End Property
    Private pvStartDate As DateTime
    Public Overridable Property fldStartDate() As DateTime
        Get
            Return pvStartDate
        End Get
        Set(value As DateTime)
            pvStartDate = value
            NotifyPropertyChanged("fldStartDate")
        End Set
    End Property
    Private pvDummy20 As String
    Public Overridable Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(value As String)
            pvDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    ''' <summary>
    ''' Clear
    ''' </summary>
    ''' Clear Funktion. Hier werden alle Member auf Ihre default-Werte
    ''' zurückgesetzt.
    Public Overrides Sub Clear()
        Me.fldPointerTable = String.Empty
        Me.fldPointerCd = String.Empty
        Me.fldPointerId = 0
        Me.fldBomId = 0
        ' CDate(Nothing) yields the default Date, 1 January 0001 at midnight, because a DateTime
        ' cannot hold Nothing.
        Me.fldStartDate = CDate(Nothing)
        Me.fldDummy20 = String.Empty
    End Sub
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTBomsTExt
        Dim lvData As BriteVex.EXT.TARTBomsTExt
        ' MemberwiseClone copies all instance fields into an object of the same runtime type.
        ' Assigning it to TARTBomsTExt throws InvalidCastException if this is only a
        ' TARTBOMSTBase.
        lvData = MyBase.MemberwiseClone
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTBomsTExt
        ' All six fields are strings or value types, so copying them through the properties gives
        ' a fully separate record.
        Dim lvData As New BriteVex.EXT.TARTBomsTExt
        lvData.fldPointerTable = Me.fldPointerTable
        lvData.fldPointerCd = Me.fldPointerCd
        lvData.fldPointerId = Me.fldPointerId
        lvData.fldBomId = Me.fldBomId
        lvData.fldStartDate = Me.fldStartDate
        lvData.fldDummy20 = Me.fldDummy20
        Return lvData
    End Function
    ''' <summary>
    ''' Serialize
    ''' </summary>
    ''' Erzeugt einen Serialize String
    Public Overridable Function Serialize() As String
        Dim lvSerializeString As String = String.Empty
        ' A string field that is Nothing is written as empty text. No value may contain "|@|" or
        ' "|#|".
        lvSerializeString = lvSerializeString & Me.fldPointerTable & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPointerCd & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPointerId.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldBomId.ToString & "|@|"
        ' DateTime.ToString uses the current culture's short date and long time pattern, and
        ' Deserialize parses with the current culture, so a string written under one culture may
        ' fail or change meaning under another.
        lvSerializeString = lvSerializeString & Me.fldStartDate.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldDummy20 & "|@|"
        ' Drops the final "|@|". Example: "ART", "A7", 42, 5, the default date and an empty last
        ' field give "ART|@|A7|@|42|@|5|@|<date text>|@|", which splits back into six parts with
        ' the last one empty.
        lvSerializeString = lvSerializeString.Remove(lvSerializeString.Length - 3)
        Return lvSerializeString
    End Function
    ''' <summary>
    ''' Deserialize
    ''' </summary>
    ''' Liest einen Serialize String ein
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBomsTExt
        ' Fewer than six parts makes an index read throw IndexOutOfRangeException. Extra parts are
        ' ignored.
        Dim lvAllStrings() As String = Split(pString, "|@|")
        Me.fldPointerTable = lvAllStrings(0)
        Me.fldPointerCd = lvAllStrings(1)
        Me.fldPointerId = lvAllStrings(2)
        Me.fldBomId = lvAllStrings(3)
        ' The implicit string-to-DateTime conversion throws InvalidCastException on empty or
        ' unparsable text, after the first four fields have already been set.
        Me.fldStartDate = lvAllStrings(4)
        Me.fldDummy20 = lvAllStrings(5)
        Return Me
    End Function
    ''' <summary>
    ''' FillStruct
    ''' </summary>
    ''' Erzeugt funktion um ein struct mit den Werten zu füllen
    Public Function FillStruct() As BriteVex.STRUCT.TARTBOMSTStruct
        Dim lvData As New BriteVex.STRUCT.TARTBOMSTStruct
        lvData.fldPointerTable = Me.fldPointerTable
        lvData.fldPointerCd = Me.fldPointerCd
        lvData.fldPointerId = Me.fldPointerId
        lvData.fldBomId = Me.fldBomId
        lvData.fldStartDate = Me.fldStartDate
        lvData.fldDummy20 = Me.fldDummy20
        Return lvData
    End Function
    ''' <summary>
    ''' FillType
    ''' </summary>
    ''' Erzeugt funktion um ein Type mit den Werten eines structs zu füllen
    Public Sub FillType(ByVal pTARTBOMSTStruct As BriteVex.STRUCT.TARTBOMSTStruct)
        Me.fldPointerTable = pTARTBOMSTStruct.fldPointerTable
        Me.fldPointerCd = pTARTBOMSTStruct.fldPointerCd
        Me.fldPointerId = pTARTBOMSTStruct.fldPointerId
        Me.fldBomId = pTARTBOMSTStruct.fldBomId
        Me.fldStartDate = pTARTBOMSTStruct.fldStartDate
        Me.fldDummy20 = pTARTBOMSTStruct.fldDummy20
    End Sub

    ''' <summary>
    ''' FillStructThrift
    ''' </summary>
    ''' Füllt den übergebenen structthrift mit inhalt
    Public Sub FillStructThrift(ByRef pTARTBOMSTStruct As Object)
        ' Late-bound assignment means a missing or incompatible member on the target only fails at
        ' runtime, after the earlier members have already been written.
        pTARTBOMSTStruct.fldPointerTable = Me.fldPointerTable
        pTARTBOMSTStruct.fldPointerCd = Me.fldPointerCd
        pTARTBOMSTStruct.fldPointerId = Me.fldPointerId
        pTARTBOMSTStruct.fldBomId = Me.fldBomId
        pTARTBOMSTStruct.fldStartDate = Me.fldStartDate
        pTARTBOMSTStruct.fldDummy20 = Me.fldDummy20
    End Sub

    ''' <summary>
    ''' FillTypeThrift
    ''' </summary>
    ''' Füllt den Type mit den Werten eines structthrift
    Public Sub FillTypeThrift(ByVal pTARTBOMSTStruct As Object)
        ' Each value is read by late binding and converted to the property's type on assignment.
        Me.fldPointerTable = pTARTBOMSTStruct.fldPointerTable
        Me.fldPointerCd = pTARTBOMSTStruct.fldPointerCd
        Me.fldPointerId = pTARTBOMSTStruct.fldPointerId
        Me.fldBomId = pTARTBOMSTStruct.fldBomId
        Me.fldStartDate = pTARTBOMSTStruct.fldStartDate
        Me.fldDummy20 = pTARTBOMSTStruct.fldDummy20
    End Sub

End Class
End Namespace
