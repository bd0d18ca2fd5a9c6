' Holds one record of ten typed fields and moves their values between this object, a
' "|@|"-separated text string, a typed structure and any late-bound object that has members with
' the same names. Serialize writes the fields in a fixed order and Deserialize reads them back by
' position, so the two orders must stay in step with each other and with the ten properties.
' ShallowClone and Deserialize hand back the object itself as BriteVex.EXT.TARTBomcoExt, so
' instances are expected to be of that type at runtime. Clear, DeepClone, Deserialize and the Fill
' methods all assign through the properties, so each calls NotifyPropertyChanged once per field.
Imports WellaVan

Namespace BASE
<Serializable()> _
Public Class TARTBOMCOBase
    Inherits WellaVan.GLBTypeBase
    ''' <summary>
    ''' Each property setter stores the value and then calls NotifyPropertyChanged with the
    ''' property's own name as a string, so renaming a property means changing that string too, or
    ''' listeners bound by name stop hearing about it.
    ''' </summary>
    Private pvBOMST_PointerTable As String
    Public Overridable Property fldBOMST_PointerTable() As String
        Get
            Return pvBOMST_PointerTable
        End Get
        Set(value As String)
            pvBOMST_PointerTable = value
            NotifyPropertyChanged("fldBOMST_PointerTable")
        End Set
    End Property
    Private pvBOMST_PointerCd As String
    Public Overridable Property fldBOMST_PointerCd() As String
        Get
            Return pvBOMST_PointerCd
        End Get
        Set(value As String)
            pvBOMST_PointerCd = value
            NotifyPropertyChanged("fldBOMST_PointerCd")
        End Set
    End Property
    Private pvBOMST_BomId As Long
    Public Overridable Property fldBOMST_BomId() As Long
        Get
            Return pvBOMST_BomId
        End Get
        Set(value As Long)
            pvBOMST_BomId = value
            NotifyPropertyChanged("fldBOMST_BomId")
        End Set
    End Property
    Private pvSeqNr As Integer
    Public Overridable Property fldSeqNr() As Integer
        Get
            Return pvSeqNr
        End Get
        Set(value As Integer)
            pvSeqNr = value
            NotifyPropertyChanged("fldSeqNr")
        End Set
    End Property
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
    Private pvAmount As Decimal
    Public Overridable Property fldAmount() As Decimal
        Get
            Return pvAmount
        End Get
        Set(value As Decimal)
            pvAmount = value
            NotifyPropertyChanged("fldAmount")
        End Set
    End Property
    Private pvPosition As Integer
    Public Overridable Property fldPosition() As Integer
        Get
            Return pvPosition
        End Get
        Set(value As Integer)
            pvPosition = value
            NotifyPropertyChanged("fldPosition")
        End Set
    End Property
    Private pvDummy_16 As String
    Public Overridable Property fldDummy_16() As String
        Get
            Return pvDummy_16
        End Get
        Set(value As String)
            pvDummy_16 = value
            NotifyPropertyChanged("fldDummy_16")
        End Set
    End Property

    ''' <summary>
    ''' Clear
    ''' </summary>
    ''' Clear Funktion. Hier werden alle Member auf Ihre default-Werte
    ''' zurückgesetzt.
    Public Overrides Sub Clear()
        ' The reset goes through the properties, so each field raises PropertyChanged. String
        ' fields get String.Empty rather than Nothing.
        Me.fldBOMST_PointerTable = String.Empty
        Me.fldBOMST_PointerCd = String.Empty
        Me.fldBOMST_BomId = 0
        Me.fldSeqNr = 0
        Me.fldPointerTable = String.Empty
        Me.fldPointerCd = String.Empty
        Me.fldPointerId = 0
        Me.fldAmount = 0.0
        Me.fldPosition = 0
        Me.fldDummy_16 = String.Empty
    End Sub
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTBomcoExt
        Dim lvData As BriteVex.EXT.TARTBomcoExt
        ' MemberwiseClone copies every instance field, including any declared in
        ' WellaVan.GLBTypeBase, into a new object of the same runtime type. The implicit narrowing
        ' to TARTBomcoExt throws InvalidCastException if this instance is only a TARTBOMCOBase.
        lvData = MyBase.MemberwiseClone
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTBomcoExt
        ' Builds a new TARTBomcoExt and copies only the ten properties. Every field is a String or
        ' a value type, so the copy can change without affecting this object, and any base-class
        ' state starts from the new object's defaults rather than from this one.
        Dim lvData As New BriteVex.EXT.TARTBomcoExt
        lvData.fldBOMST_PointerTable = Me.fldBOMST_PointerTable
        lvData.fldBOMST_PointerCd = Me.fldBOMST_PointerCd
        lvData.fldBOMST_BomId = Me.fldBOMST_BomId
        lvData.fldSeqNr = Me.fldSeqNr
        lvData.fldPointerTable = Me.fldPointerTable
        lvData.fldPointerCd = Me.fldPointerCd
        lvData.fldPointerId = Me.fldPointerId
        lvData.fldAmount = Me.fldAmount
        lvData.fldPosition = Me.fldPosition
        lvData.fldDummy_16 = Me.fldDummy_16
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
        lvSerializeString = lvSerializeString & Me.fldBOMST_PointerTable & "|@|"
        lvSerializeString = lvSerializeString & Me.fldBOMST_PointerCd & "|@|"
        lvSerializeString = lvSerializeString & Me.fldBOMST_BomId.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldSeqNr.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPointerTable & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPointerCd & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPointerId.ToString & "|@|"
        ' Long, Integer and Decimal ToString use the current culture, so 1.5 may be written as
        ' "1,5". Deserialize parses with the current culture too, so text read back under another
        ' culture can give a different value or fail.
        lvSerializeString = lvSerializeString & Me.fldAmount.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldPosition.ToString & "|@|"
        lvSerializeString = lvSerializeString & Me.fldDummy_16 & "|@|"
        ' Drops the final "|@|". Example: "BOM", "X1", 5, 2, "ART", "A7", 42, 1.5, 3 and an empty
        ' last field give "BOM|@|X1|@|5|@|2|@|ART|@|A7|@|42|@|1.5|@|3|@|". The trailing marker
        ' left there comes from the ninth field, and it makes the empty tenth field come back as
        ' an empty string.
        lvSerializeString = lvSerializeString.Remove(lvSerializeString.Length - 3)
        Return lvSerializeString
    End Function
    ''' <summary>
    ''' Deserialize
    ''' </summary>
    ''' Liest einen Serialize String ein
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBomcoExt
        ' The string must split into at least ten parts, or one of the index reads below throws
        ' IndexOutOfRangeException. Any part beyond the tenth is ignored.
        Dim lvAllStrings() As String = Split(pString, "|@|")
        Me.fldBOMST_PointerTable = lvAllStrings(0)
        Me.fldBOMST_PointerCd = lvAllStrings(1)
        ' String-to-number assignments rely on implicit late conversion, so an empty or
        ' non-numeric part throws InvalidCastException. Fields assigned before that point keep
        ' their new values.
        Me.fldBOMST_BomId = lvAllStrings(2)
        Me.fldSeqNr = lvAllStrings(3)
        Me.fldPointerTable = lvAllStrings(4)
        Me.fldPointerCd = lvAllStrings(5)
        Me.fldPointerId = lvAllStrings(6)
        Me.fldAmount = lvAllStrings(7)
        Me.fldPosition = lvAllStrings(8)
        Me.fldDummy_16 = lvAllStrings(9)
        ' Returning Me as TARTBomcoExt has the same runtime-type requirement as ShallowClone.
        Return Me
    End Function
    ''' <summary>
    ''' FillStruct
    ''' </summary>
    ''' Erzeugt funktion um ein struct mit den Werten zu füllen
    Public Function FillStruct() As BriteVex.STRUCT.TARTBOMCOStruct
        ' Copies the fields into a new TARTBOMCOStruct with compile-time type checks. FillType is
        ' its inverse and raises a change notification for each field.
        Dim lvData As New BriteVex.STRUCT.TARTBOMCOStruct
        lvData.fldBOMST_PointerTable = Me.fldBOMST_PointerTable
        lvData.fldBOMST_PointerCd = Me.fldBOMST_PointerCd
        lvData.fldBOMST_BomId = Me.fldBOMST_BomId
        lvData.fldSeqNr = Me.fldSeqNr
        lvData.fldPointerTable = Me.fldPointerTable
        lvData.fldPointerCd = Me.fldPointerCd
        lvData.fldPointerId = Me.fldPointerId
        lvData.fldAmount = Me.fldAmount
        lvData.fldPosition = Me.fldPosition
        lvData.fldDummy_16 = Me.fldDummy_16
        Return lvData
    End Function
    ''' <summary>
    ''' FillType
    ''' </summary>
    ''' Erzeugt funktion um ein Type mit den Werten eines structs zu füllen
    Public Sub FillType(ByVal pTARTBOMCOStruct As BriteVex.STRUCT.TARTBOMCOStruct)
        Me.fldBOMST_PointerTable = pTARTBOMCOStruct.fldBOMST_PointerTable
        Me.fldBOMST_PointerCd = pTARTBOMCOStruct.fldBOMST_PointerCd
        Me.fldBOMST_BomId = pTARTBOMCOStruct.fldBOMST_BomId
        Me.fldSeqNr = pTARTBOMCOStruct.fldSeqNr
        Me.fldPointerTable = pTARTBOMCOStruct.fldPointerTable
        Me.fldPointerCd = pTARTBOMCOStruct.fldPointerCd
        Me.fldPointerId = pTARTBOMCOStruct.fldPointerId
        Me.fldAmount = pTARTBOMCOStruct.fldAmount
        Me.fldPosition = pTARTBOMCOStruct.fldPosition
        Me.fldDummy_16 = pTARTBOMCOStruct.fldDummy_16
    End Sub

    ''' <summary>
    ''' FillStructThrift
    ''' </summary>
    ''' Füllt den übergebenen structthrift mit inhalt
    Public Sub FillStructThrift(ByRef pTARTBOMCOStruct As Object)
        ' The parameter is typed Object, so each assignment is resolved by late binding at
        ' runtime. The target must expose all ten members with compatible types, or the first one
        ' it lacks raises MissingMemberException after the earlier members have already been
        ' written.
        pTARTBOMCOStruct.fldBOMST_PointerTable = Me.fldBOMST_PointerTable
        pTARTBOMCOStruct.fldBOMST_PointerCd = Me.fldBOMST_PointerCd
        pTARTBOMCOStruct.fldBOMST_BomId = Me.fldBOMST_BomId
        pTARTBOMCOStruct.fldSeqNr = Me.fldSeqNr
        pTARTBOMCOStruct.fldPointerTable = Me.fldPointerTable
        pTARTBOMCOStruct.fldPointerCd = Me.fldPointerCd
        pTARTBOMCOStruct.fldPointerId = Me.fldPointerId
        pTARTBOMCOStruct.fldAmount = Me.fldAmount
        pTARTBOMCOStruct.fldPosition = Me.fldPosition
        pTARTBOMCOStruct.fldDummy_16 = Me.fldDummy_16
    End Sub

    ''' <summary>
    ''' FillTypeThrift
    ''' </summary>
    ''' Füllt den Type mit den Werten eines structthrift
    Public Sub FillTypeThrift(ByVal pTARTBOMCOStruct As Object)
        ' Each value is read by late binding and converted to the property's type on assignment. A
        ' member the source lacks, or a value that cannot be converted, throws partway through and
        ' leaves the fields before it already updated.
        Me.fldBOMST_PointerTable = pTARTBOMCOStruct.fldBOMST_PointerTable
        Me.fldBOMST_PointerCd = pTARTBOMCOStruct.fldBOMST_PointerCd
        Me.fldBOMST_BomId = pTARTBOMCOStruct.fldBOMST_BomId
        Me.fldSeqNr = pTARTBOMCOStruct.fldSeqNr
        Me.fldPointerTable = pTARTBOMCOStruct.fldPointerTable
        Me.fldPointerCd = pTARTBOMCOStruct.fldPointerCd
        Me.fldPointerId = pTARTBOMCOStruct.fldPointerId
        Me.fldAmount = pTARTBOMCOStruct.fldAmount
        Me.fldPosition = pTARTBOMCOStruct.fldPosition
        Me.fldDummy_16 = pTARTBOMCOStruct.fldDummy_16
    End Sub

End Class
End Namespace
