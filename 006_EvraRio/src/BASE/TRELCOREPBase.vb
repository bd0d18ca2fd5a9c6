' Defines a serializable eight-field record whose property setters raise change notifications
' through the inherited NotifyPropertyChanged, plus a plain and an observable collection of it.
' Values move between the record and a struct (FillStruct/FillType), a late-bound object with the
' same member names (the Thrift pair), and a delimited string in which fields are joined by "|@|"
' and records by "|#|". The clone and Deserialize methods return the EvraRio.EXT subtypes by
' casting, so those casts succeed only when the run-time object is that subtype.
Imports EvraRio.STRUCT

Namespace BASE
<Serializable>
Public Class TRELCOREPBase
Inherits WellaVan.GLBTypeBase


    'Fields region


#Region "Private Fields"
    ''' <summary>
    ''' Writing these fields directly skips change notification; only the property setters raise it.
    ''' </summary>
    Private pvPointerTable As String
    Private pvPointerCd As String
    Private pvPointerId As Long
    Private pvRepresentative As String
    Private pvStartDate As Date
    Private pvEndDate As Date
    Private pvLastUpdatedDt As Date
    Private pvDummy100 As String

#End Region


#Region "Property Definitions"

    ''' <summary>
    ''' API Field Property: "fldPointerTable" ---Type: "System.String" : Length: "50"
    ''' </summary>
    Public Overridable Property fldPointerTable As String
        Get
            Return Me.pvPointerTable
        End Get
        Set(value As String)
            Me.pvPointerTable = value
            ' The name passed must match the property name exactly, or listeners bound by name
            ' will not refresh.
            NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldPointerCd" ---Type: "System.String" : Length: "5"
    ''' </summary>
    Public Overridable Property fldPointerCd As String
        Get
            Return Me.pvPointerCd
        End Get
        Set(value As String)
            Me.pvPointerCd = value
            NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldPointerId" ---Type: "System.Int64" : Length: "8"
    ''' </summary>
    Public Overridable Property fldPointerId As Long
        Get
            Return Me.pvPointerId
        End Get
        Set(value As Long)
            Me.pvPointerId = value
            NotifyPropertyChanged("fldPointerId")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldRepresentative" ---Type: "System.String" : Length: "250"
    ''' </summary>
    Public Overridable Property fldRepresentative As String
        Get
            Return Me.pvRepresentative
        End Get
        Set(value As String)
            Me.pvRepresentative = value
            NotifyPropertyChanged("fldRepresentative")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldStartDate" ---Type: "System.DateTime" : Length: "8"
    ''' </summary>
    Public Overridable Property fldStartDate As Date
        Get
            Return Me.pvStartDate
        End Get
        Set(value As Date)
            Me.pvStartDate = value
            NotifyPropertyChanged("fldStartDate")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldEndDate" ---Type: "System.DateTime" : Length: "8"
    ''' </summary>
    Public Overridable Property fldEndDate As Date
        Get
            Return Me.pvEndDate
        End Get
        Set(value As Date)
            Me.pvEndDate = value
            NotifyPropertyChanged("fldEndDate")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldLastUpdatedDt" ---Type: "System.DateTime" : Length: "8"
    ''' </summary>
    Public Overridable Property fldLastUpdatedDt As Date
        Get
            Return Me.pvLastUpdatedDt
        End Get
        Set(value As Date)
            Me.pvLastUpdatedDt = value
            NotifyPropertyChanged("fldLastUpdatedDt")
        End Set
    End Property

    ''' <summary>
    ''' API Field Property: "fldDummy100" ---Type: "System.String" : Length: "100"
    ''' </summary>
    Public Overridable Property fldDummy100 As String
        Get
            Return Me.pvDummy100
        End Get
        Set(value As String)
            Me.pvDummy100 = value
            NotifyPropertyChanged("fldDummy100")
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Each field is reset through its property, so one notification fires per field. The dates
    ''' become New Date, which is Date.MinValue (0001-01-01 00:00:00).
    ''' </summary>
    Public Overrides Sub Clear()
        Me.fldPointerTable = String.Empty
        Me.fldPointerCd = String.Empty
        Me.fldPointerId = 0
        Me.fldRepresentative = String.Empty
        Me.fldStartDate = New Date
        Me.fldEndDate = New Date
        Me.fldLastUpdatedDt = New Date
        Me.fldDummy100 = String.Empty
    End Sub

#Region "Clone Methods"

    ''' <summary>
    ''' MemberwiseClone copies all field values into a new object of the same run-time type. The
    ''' cast throws InvalidCastException unless Me is a TRELCOREPExt.
    ''' </summary>
    Public Overridable Function ShallowClone() As EvraRio.EXT.TRELCOREPExt
        Return CType(Me.MemberwiseClone(), EvraRio.EXT.TRELCOREPExt)
    End Function

    ''' <summary>
    ''' Every field is a String, Long or Date, so copying values one by one gives a copy whose later
    ''' changes never reach the source. The assignments go through the clone's setters, so the clone
    ''' raises its own notifications.
    ''' </summary>
    Public Overridable Function DeepClone() As EvraRio.EXT.TRELCOREPExt
        Dim clone As New EvraRio.EXT.TRELCOREPExt
        clone.fldPointerTable = (Me.fldPointerTable)
        clone.fldPointerCd = (Me.fldPointerCd)
        clone.fldPointerId = (Me.fldPointerId)
        clone.fldRepresentative = (Me.fldRepresentative)
        clone.fldStartDate = (Me.fldStartDate)
        clone.fldEndDate = (Me.fldEndDate)
        clone.fldLastUpdatedDt = (Me.fldLastUpdatedDt)
        clone.fldDummy100 = (Me.fldDummy100)
        Return clone
    End Function

    ''' <summary>
    ''' The field order here must match the indices in Deserialize. Dates use ToString with the
    ''' current culture, and CDate also parses with the current culture, so a round trip is reliable
    ''' only under the same culture settings.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim ser As String = String.Empty
        ser += Me.fldPointerTable & "|@|"
        ser += Me.fldPointerCd & "|@|"
        ser += Me.fldPointerId.ToString & "|@|"
        ser += Me.fldRepresentative & "|@|"
        ser += Me.fldStartDate.ToString & "|@|"
        ser += Me.fldEndDate.ToString & "|@|"
        ser += Me.fldLastUpdatedDt.ToString & "|@|"
        ser += Me.fldDummy100 & "|@|"
        ' Every field appends a trailing "|@|", and this drops the last one. Example: "T", "C", 7,
        ' "R", three dates and "D" give "T|@|C|@|7|@|R|@|<d1>|@|<d2>|@|<d3>|@|D". A field that is
        ' Nothing concatenates as empty text, so it comes back as String.Empty rather than
        ' Nothing.
        ser = ser.Remove(ser.Length - 3)
        Return ser
    End Function

    ''' <summary>
    ''' Fills this instance in place. Input with fewer than eight parts throws
    ''' IndexOutOfRangeException. Text that is not a number or date at indices 2, 4, 5 or 6 makes
    ''' CLng or CDate throw InvalidCastException.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EvraRio.EXT.TRELCOREPExt
        Dim lista() As String = Split(pString, "|@|")
        Me.fldPointerTable = CStr(lista(0))
        Me.fldPointerCd = CStr(lista(1))
        Me.fldPointerId = CLng(lista(2))
        Me.fldRepresentative = CStr(lista(3))
        Me.fldStartDate = CDate(lista(4))
        Me.fldEndDate = CDate(lista(5))
        Me.fldLastUpdatedDt = CDate(lista(6))
        Me.fldDummy100 = CStr(lista(7))
        ' Returns the same instance, not a new object.
        Return CType(CObj(Me), EvraRio.EXT.TRELCOREPExt)
    End Function

#End Region


#Region "Fill Struct / Type"

    ''' <summary>
    ''' Copies the current values into a new struct. Later changes to this object do not affect the
    ''' struct that was returned.
    ''' </summary>
    Public Function FillStruct() As EvraRio.STRUCT.TRELCOREPStruct
        Dim TRELCOREPStruct As New EvraRio.STRUCT.TRELCOREPStruct()
        TRELCOREPStruct.fldPointerTable = Me.fldPointerTable
        TRELCOREPStruct.fldPointerCd = Me.fldPointerCd
        TRELCOREPStruct.fldPointerId = Me.fldPointerId
        TRELCOREPStruct.fldRepresentative = Me.fldRepresentative
        TRELCOREPStruct.fldStartDate = Me.fldStartDate
        TRELCOREPStruct.fldEndDate = Me.fldEndDate
        TRELCOREPStruct.fldLastUpdatedDt = Me.fldLastUpdatedDt
        TRELCOREPStruct.fldDummy100 = Me.fldDummy100
        Return TRELCOREPStruct
    End Function

    ''' <summary>
    ''' Copies in the reverse direction of FillStruct. Each assignment goes through a setter, so
    ''' eight notifications fire.
    ''' </summary>
    Public Sub FillType(pTRELCOREPStruct As EvraRio.STRUCT.TRELCOREPStruct)
        Me.fldPointerTable = pTRELCOREPStruct.fldPointerTable
        Me.fldPointerCd = pTRELCOREPStruct.fldPointerCd
        Me.fldPointerId = pTRELCOREPStruct.fldPointerId
        Me.fldRepresentative = pTRELCOREPStruct.fldRepresentative
        Me.fldStartDate = pTRELCOREPStruct.fldStartDate
        Me.fldEndDate = pTRELCOREPStruct.fldEndDate
        Me.fldLastUpdatedDt = pTRELCOREPStruct.fldLastUpdatedDt
        Me.fldDummy100 = pTRELCOREPStruct.fldDummy100
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so each member is resolved by name at run time. The target
    ''' must expose all eight properties under these exact names, or a MissingMemberException is
    ''' thrown.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTRELCOREPStruct As Object)
        pTRELCOREPStruct.fldPointerTable = Me.fldPointerTable
        pTRELCOREPStruct.fldPointerCd = Me.fldPointerCd
        pTRELCOREPStruct.fldPointerId = Me.fldPointerId
        pTRELCOREPStruct.fldRepresentative = Me.fldRepresentative
        pTRELCOREPStruct.fldStartDate = Me.fldStartDate
        pTRELCOREPStruct.fldEndDate = Me.fldEndDate
        pTRELCOREPStruct.fldLastUpdatedDt = Me.fldLastUpdatedDt
        pTRELCOREPStruct.fldDummy100 = Me.fldDummy100
    End Sub

    ''' <summary>
    ''' CStr, CLng and CDate convert whatever the source holds. For example, an Integer 5 in
    ''' fldPointerId becomes Long 5, and text that cannot be converted throws InvalidCastException.
    ''' </summary>
    Public Sub FillTypeThrift(pTRELCOREPStruct As Object)
        Me.fldPointerTable = CStr(pTRELCOREPStruct.fldPointerTable)
        Me.fldPointerCd = CStr(pTRELCOREPStruct.fldPointerCd)
        Me.fldPointerId = CLng(pTRELCOREPStruct.fldPointerId)
        Me.fldRepresentative = CStr(pTRELCOREPStruct.fldRepresentative)
        Me.fldStartDate = CDate(pTRELCOREPStruct.fldStartDate)
        Me.fldEndDate = CDate(pTRELCOREPStruct.fldEndDate)
        Me.fldLastUpdatedDt = CDate(pTRELCOREPStruct.fldLastUpdatedDt)
        Me.fldDummy100 = CStr(pTRELCOREPStruct.fldDummy100)
    End Sub

#End Region

End Class


''' <summary>
''' List form of the record. Its text format joins each record's Serialize output with "|#|".
''' </summary>
<Serializable>
Public Class TRELCOREPCollBase
Inherits ObjectModel.Collection(Of EvraRio.EXT.TRELCOREPExt)

    ''' <summary>
    ''' The clone is a new collection holding the same items, so adding or removing items through
    ''' either object does not affect the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELCOREPExt)
        Dim clone As New EvraRio.EXT.TRELCOREPCollExt
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            ' The items themselves are the same instances, so editing a field of an item shows
            ' through both collections.
            clone.Add(item)
        Next
        Return clone
    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so neither the items nor the list are shared
    ''' with the source.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELCOREPExt)
        Dim clone As New EvraRio.EXT.TRELCOREPCollExt
        Dim cln As EvraRio.EXT.TRELCOREPExt
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            cln = New EvraRio.EXT.TRELCOREPExt
            cln = item.DeepClone
            clone.Add(cln)
        Next
        Return clone
    End Function

    Public Function Serialize() As String
        Dim ser As String = String.Empty
        Dim strOut As String = String.Empty
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            ser = item.Serialize
            strOut += ser + "|#|"
        Next
        ' Any non-empty result ends in "|#|", and this removes it. Example: records "a" and "b"
        ' give "a|#|b". An empty collection yields "", and the guard keeps Remove from getting a
        ' negative index.
        If strOut.Length > 3 Then
            strOut = strOut.Remove(strOut.Length - 3)
        End If
        Return strOut
    End Function

    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELCOREPCollExt
        ' VB string equality treats Nothing as "", so Nothing also returns without adding records.
        ' Records are appended to any items already present rather than replacing them.
        If pString = "" Then Return CType(CObj(Me), EvraRio.EXT.TRELCOREPCollExt)
        Dim res() As String = Split(pString, "|#|")
        Dim TRELCOREPList As EvraRio.EXT.TRELCOREPExt
        ' Each piece is handed to the record's Deserialize, so one malformed record throws partway
        ' through and leaves the earlier records already added.
        For Each rdr In res
            TRELCOREPList = New EvraRio.EXT.TRELCOREPExt()
            TRELCOREPList.Deserialize(rdr)
            Me.Add(TRELCOREPList)
        Next
        Return CType(CObj(Me), EvraRio.EXT.TRELCOREPCollExt)
    End Function

End Class


''' <summary>
''' Same logic as TRELCOREPCollBase. Because this derives from ObservableCollection, each Add,
''' including each record in Deserialize, raises its own CollectionChanged event.
''' </summary>
<Serializable>
Public Class TRELCOREPCollObsBase
Inherits ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELCOREPExt)

    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELCOREPExt)
        Dim clone As New EvraRio.EXT.TRELCOREPCollObsExt
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            clone.Add(item)
        Next
        Return clone
    End Function

    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELCOREPExt)
        Dim clone As New EvraRio.EXT.TRELCOREPCollObsExt
        Dim cln As EvraRio.EXT.TRELCOREPExt
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            cln = New EvraRio.EXT.TRELCOREPExt
            cln = item.DeepClone
            clone.Add(cln)
        Next
        Return clone
    End Function

    Public Function Serialize() As String
        Dim ser As String = String.Empty
        Dim strOut As String = String.Empty
        For Each item As EvraRio.EXT.TRELCOREPExt In Me
            ser = item.Serialize
            strOut += ser + "|#|"
        Next
        If strOut.Length > 3 Then
            strOut = strOut.Remove(strOut.Length - 3)
        End If
        Return strOut
    End Function

    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELCOREPCollObsExt
        ' As in the plain collection, Nothing or "" returns without change, and parsed records are
        ' appended to the existing items.
        If pString = "" Then Return CType(CObj(Me), EvraRio.EXT.TRELCOREPCollObsExt)
        Dim res() As String = Split(pString, "|#|")
        Dim TRELCOREPList As EvraRio.EXT.TRELCOREPExt
        For Each rdr In res
            TRELCOREPList = New EvraRio.EXT.TRELCOREPExt()
            TRELCOREPList.Deserialize(rdr)
            Me.Add(TRELCOREPList)
        Next
        Return CType(CObj(Me), EvraRio.EXT.TRELCOREPCollObsExt)
    End Function

End Class

End Namespace
