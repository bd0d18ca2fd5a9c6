' Holds one TINVPRICE record of nine fields as a bindable object: two Long ids,
' fldARTPointerTable, fldARTPointerCd and fldARTPointerId, a Decimal fldPrice, fldCurrencyCd,
' fldVatCd and fldDummy_50. A plain and an observable list are built over its extended form. Every
' setter reports its name to the base's NotifyPropertyChanged, so each bulk copy notifies once per
' field. A record converts to and from "|@|"-separated text, STRUCT.TINVPRICEStruct and a
' late-bound object, and the lists chain record texts with "|#|". The nine fields keep one fixed
' order in each conversion, and each writer must stay aligned with its reader.
Imports WellaVan

Namespace BASE
#Region "Type"
<Serializable()> _
Public Class TINVPRICEBase
    Inherits GLBTypeBase

    Private pvTBL_CATEG_ID As Long
    Public Overridable Property fldTBL_CATEG_ID() As Long
        Get
            Return pvTBL_CATEG_ID
        End Get
        Set(Value As Long)
            pvTBL_CATEG_ID = Value
            MyBase.NotifyPropertyChanged("fldTBL_CATEG_ID")
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Long. This class keeps no reference to a TINVPRGRP00Base object and checks
    ''' no value.
    ''' </summary>
    Private pvTBL_INVPRGRP00_ID As Long
    Public Overridable Property fldTBL_INVPRGRP00_ID() As Long
        Get
            Return pvTBL_INVPRGRP00_ID
        End Get
        Set(Value As Long)
            pvTBL_INVPRGRP00_ID = Value
            MyBase.NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
        End Set
    End Property

    Private pvARTPointerTable As String
    Public Overridable Property fldARTPointerTable() As String
        Get
            Return pvARTPointerTable
        End Get
        Set(Value As String)
            pvARTPointerTable = Value
            MyBase.NotifyPropertyChanged("fldARTPointerTable")
        End Set
    End Property

    Private pvARTPointerCd As String
    Public Overridable Property fldARTPointerCd() As String
        Get
            Return pvARTPointerCd
        End Get
        Set(Value As String)
            pvARTPointerCd = Value
            MyBase.NotifyPropertyChanged("fldARTPointerCd")
        End Set
    End Property

    Private pvARTPointerId As Long
    Public Overridable Property fldARTPointerId() As Long
        Get
            Return pvARTPointerId
        End Get
        Set(Value As Long)
            pvARTPointerId = Value
            MyBase.NotifyPropertyChanged("fldARTPointerId")
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps base-10 amounts exact. Its text form in Serialize depends on the current
    ''' culture.
    ''' </summary>
    Private pvPrice As Decimal
    Public Overridable Property fldPrice() As Decimal
        Get
            Return pvPrice
        End Get
        Set(Value As Decimal)
            pvPrice = Value
            MyBase.NotifyPropertyChanged("fldPrice")
        End Set
    End Property

    Private pvCurrencyCd As String
    Public Overridable Property fldCurrencyCd() As String
        Get
            Return pvCurrencyCd
        End Get
        Set(Value As String)
            pvCurrencyCd = Value
            MyBase.NotifyPropertyChanged("fldCurrencyCd")
        End Set
    End Property

    Private pvVatCd As String
    Public Overridable Property fldVatCd() As String
        Get
            Return pvVatCd
        End Get
        Set(Value As String)
            pvVatCd = Value
            MyBase.NotifyPropertyChanged("fldVatCd")
        End Set
    End Property

    Private pvDummy_50 As String
    Public Overridable Property fldDummy_50() As String
        Get
            Return pvDummy_50
        End Get
        Set(Value As String)
            pvDummy_50 = Value
            MyBase.NotifyPropertyChanged("fldDummy_50")
        End Set
    End Property

    ''' <summary>
    ''' Strings are reset to empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldTBL_CATEG_ID = 0
        fldTBL_INVPRGRP00_ID = 0
        fldARTPointerTable = String.Empty
        fldARTPointerCd = String.Empty
        fldARTPointerId = 0
        ' 0.0 is a Double literal converted to Decimal zero. A cleared record serializes as
        ' "0|@|0|@||@||@|0|@|0|@||@||@|".
        fldPrice = 0.0
        fldCurrencyCd = String.Empty
        fldVatCd = String.Empty
        fldDummy_50 = String.Empty
    End Sub

    Public Overridable Function ShallowClone() As EXT.TINVPriceExt
        ' Copies every field value into a new object of the same runtime type. The cast needs this
        ' instance to be a TINVPriceExt.
        Return DirectCast(MemberwiseClone(), EXT.TINVPriceExt)
    End Function

    ''' <summary>
    ''' Creates a new TINVPriceExt and sets all nine properties through their setters, so the copy
    ''' raises a notification per field.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TINVPriceExt
        Dim fTINVPRICEExt As New EXT.TINVPriceExt
        fTINVPRICEExt.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        fTINVPRICEExt.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        fTINVPRICEExt.fldARTPointerTable = fldARTPointerTable
        fTINVPRICEExt.fldARTPointerCd = fldARTPointerCd
        fTINVPRICEExt.fldARTPointerId = fldARTPointerId
        fTINVPRICEExt.fldPrice = fldPrice
        fTINVPRICEExt.fldCurrencyCd = fldCurrencyCd
        fTINVPRICEExt.fldVatCd = fldVatCd
        fTINVPRICEExt.fldDummy_50 = fldDummy_50
        Return fTINVPRICEExt
    End Function

    ''' <summary>
    ''' Field order here must match the indices in Deserialize. A value containing "|@|" or "|#|"
    ''' would be split apart when read back. A string field that is Nothing is written as empty
    ''' text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim fEntityString As String = String.Empty
        fEntityString = fEntityString & fldTBL_CATEG_ID.ToString & "|@|"
        fEntityString = fEntityString & fldTBL_INVPRGRP00_ID.ToString & "|@|"
        fEntityString = fEntityString & fldARTPointerTable & "|@|"
        fEntityString = fEntityString & fldARTPointerCd & "|@|"
        fEntityString = fEntityString & fldARTPointerId.ToString & "|@|"
        ' Decimal.ToString uses the current culture, so 12.5 may be written as "12,5". Deserialize
        ' also converts with the current culture, so the writer and reader must share one.
        fEntityString = fEntityString & fldPrice.ToString & "|@|"
        fEntityString = fEntityString & fldCurrencyCd & "|@|"
        fEntityString = fEntityString & fldVatCd & "|@|"
        fEntityString = fEntityString & fldDummy_50 & "|@|"
        ' Ids 3 and 5, table "ART", code "X1", id 9, price 12.5, currency "EUR", VAT "A" and an
        ' empty fldDummy_50 end up as "3|@|5|@|ART|@|X1|@|9|@|12.5|@|EUR|@|A|@|" after this cut.
        fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVPriceExt
        ' Split keeps empty pieces, so the text above gives nine entries and extra pieces are
        ' ignored. Fewer pieces throw IndexOutOfRangeException at the first missing index, after
        ' the earlier fields are already set.
        Dim fTINVPRICEs As String() = Split(pString, "|@|")
        ' Numeric pieces are converted implicitly, and an empty or non-numeric piece throws
        ' InvalidCastException.
        fldTBL_CATEG_ID = fTINVPRICEs(0)
        fldTBL_INVPRGRP00_ID = fTINVPRICEs(1)
        fldARTPointerTable = fTINVPRICEs(2)
        fldARTPointerCd = fTINVPRICEs(3)
        fldARTPointerId = fTINVPRICEs(4)
        ' Parsed with the current culture's decimal separator, so it matches what Serialize wrote
        ' only under the same culture.
        fldPrice = fTINVPRICEs(5)
        fldCurrencyCd = fTINVPRICEs(6)
        fldVatCd = fTINVPRICEs(7)
        fldDummy_50 = fTINVPRICEs(8)
        ' Hands back this same instance for chaining. The cast throws unless the object is a
        ' TINVPriceExt.
        Return DirectCast(Me, EXT.TINVPriceExt)
    End Function

    ''' <summary>
    ''' Fills a new STRUCT.TINVPRICEStruct with the nine members in the order FillType reads them.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TINVPRICEStruct
        Dim fTINVPRICEStruct As New STRUCT.TINVPRICEStruct
        fTINVPRICEStruct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        fTINVPRICEStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        fTINVPRICEStruct.fldARTPointerTable = fldARTPointerTable
        fTINVPRICEStruct.fldARTPointerCd = fldARTPointerCd
        fTINVPRICEStruct.fldARTPointerId = fldARTPointerId
        fTINVPRICEStruct.fldPrice = fldPrice
        fTINVPRICEStruct.fldCurrencyCd = fldCurrencyCd
        fTINVPRICEStruct.fldVatCd = fldVatCd
        fTINVPRICEStruct.fldDummy_50 = fldDummy_50
        Return fTINVPRICEStruct
    End Function

    ''' <summary>
    ''' Each assignment goes through a property setter, so filling from a struct raises nine change
    ''' notifications.
    ''' </summary>
    Public Sub FillType(ByVal pTINVPRICEStruct As STRUCT.TINVPRICEStruct)
        fldTBL_CATEG_ID = pTINVPRICEStruct.fldTBL_CATEG_ID
        fldTBL_INVPRGRP00_ID = pTINVPRICEStruct.fldTBL_INVPRGRP00_ID
        fldARTPointerTable = pTINVPRICEStruct.fldARTPointerTable
        fldARTPointerCd = pTINVPRICEStruct.fldARTPointerCd
        fldARTPointerId = pTINVPRICEStruct.fldARTPointerId
        fldPrice = pTINVPRICEStruct.fldPrice
        fldCurrencyCd = pTINVPRICEStruct.fldCurrencyCd
        fldVatCd = pTINVPRICEStruct.fldVatCd
        fldDummy_50 = pTINVPRICEStruct.fldDummy_50
    End Sub

    ''' <summary>
    ''' The parameter is late-bound, so member names are resolved at run time. Any object exposing
    ''' these nine names can be filled, and a missing one throws MissingMemberException when its
    ''' line runs.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVPRICEStruct As Object)
        pTINVPRICEStruct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        pTINVPRICEStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        pTINVPRICEStruct.fldARTPointerTable = fldARTPointerTable
        pTINVPRICEStruct.fldARTPointerCd = fldARTPointerCd
        pTINVPRICEStruct.fldARTPointerId = fldARTPointerId
        pTINVPRICEStruct.fldPrice = fldPrice
        pTINVPRICEStruct.fldCurrencyCd = fldCurrencyCd
        pTINVPRICEStruct.fldVatCd = fldVatCd
        pTINVPRICEStruct.fldDummy_50 = fldDummy_50
    End Sub

    ''' <summary>
    ''' Each member is read by name at run time and converted to the property type. A value that
    ''' does not fit, such as text in fldTBL_CATEG_ID, fails at that assignment and leaves the later
    ''' fields unchanged.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTINVPRICEStruct As Object)
        fldTBL_CATEG_ID = pTINVPRICEStruct.fldTBL_CATEG_ID
        fldTBL_INVPRGRP00_ID = pTINVPRICEStruct.fldTBL_INVPRGRP00_ID
        fldARTPointerTable = pTINVPRICEStruct.fldARTPointerTable
        fldARTPointerCd = pTINVPRICEStruct.fldARTPointerCd
        fldARTPointerId = pTINVPRICEStruct.fldARTPointerId
        fldPrice = pTINVPRICEStruct.fldPrice
        fldCurrencyCd = pTINVPRICEStruct.fldCurrencyCd
        fldVatCd = pTINVPRICEStruct.fldVatCd
        fldDummy_50 = pTINVPRICEStruct.fldDummy_50
    End Sub

End Class

''' <summary>
''' A plain Collection of price records with no change events. It uses the same text format as the
''' observable list below.
''' </summary>
<Serializable()> _
Public Class TINVPRICECollBase
    Inherits ObjectModel.Collection(Of EXT.TINVPriceExt)

    ''' <summary>
    ''' The copy is a new list holding the same items, so changes through one do not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TINVPriceExt)
        Dim fTINVPRICECollExt As New EXT.TINVPriceCollExt
        For Each fTINVPRICEExtCurrent As EXT.TINVPriceExt In Me
            fTINVPRICECollExt.Add(fTINVPRICEExtCurrent)
        Next
        Return fTINVPRICECollExt
    End Function

    ''' <summary>
    ''' New list whose items come from each record's DeepClone, not the records themselves.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TINVPriceExt)
        Dim fTINVPRICECollExt As New EXT.TINVPriceCollExt
        Dim fTINVPRICEExt As EXT.TINVPriceExt
        For Each fTINVPRICEExtCurrent As EXT.TINVPriceExt In Me
            fTINVPRICEExt = New EXT.TINVPriceExt
            fTINVPRICEExt = fTINVPRICEExtCurrent.DeepClone
            fTINVPRICECollExt.Add(fTINVPRICEExt)
        Next
        Return fTINVPRICECollExt
    End Function

    Public Function Serialize() As String
        Dim fCurrentEntityString As String = String.Empty
        Dim fEntityString As String = String.Empty
        For Each fTINVPRICEExt As EXT.TINVPriceExt In Me
            fCurrentEntityString = fTINVPRICEExt.Serialize
            fEntityString = fEntityString & fCurrentEntityString & "|#|"
        Next
        ' Only a non-empty result is trimmed: two records give "E1|#|E2|#|", cut to "E1|#|E2",
        ' while an empty list returns empty text.
        If fEntityString.Length > 3 Then fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    ''' <summary>
    ''' Appends to existing items. An empty string reads back as an empty collection.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TINVPriceCollExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVPriceCollExt)
        ' Each piece becomes a new record through its Deserialize. A bad piece throws after
        ' earlier records were appended, leaving the list partly filled.
        Dim fTINVPRICEs As String() = Split(pString, "|#|")
        For Each fTINVPRICECurrent As String In fTINVPRICEs
            Dim fTINVPRICEExt As New EXT.TINVPriceExt
            fTINVPRICEExt.Deserialize(fTINVPRICECurrent)
            MyBase.Add(fTINVPRICEExt)
        Next
        Return DirectCast(Me, EXT.TINVPriceCollExt)
    End Function

End Class

''' <summary>
''' Same text format and copying as TINVPRICECollBase, but every add raises CollectionChanged, so a
''' bound view sees each deserialized record arrive.
''' </summary>
<Serializable()> _
Public Class TINVPRICECollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TINVPriceExt)

    ''' <summary>
    ''' A new list holding the same items, so changes through one do not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TINVPriceExt)
        Dim fTINVPRICECollExt As New EXT.TINVPriceCollObsExt
        For Each fTINVPRICEExtCurrent As EXT.TINVPriceExt In Me
            fTINVPRICECollExt.Add(fTINVPRICEExtCurrent)
        Next
        Return fTINVPRICECollExt
    End Function

    ''' <summary>
    ''' Items come from each record's DeepClone instead of being shared with this list.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TINVPriceExt)
        Dim fTINVPRICECollExt As New EXT.TINVPriceCollObsExt
        Dim fTINVPRICEExt As EXT.TINVPriceExt
        For Each fTINVPRICEExtCurrent As EXT.TINVPriceExt In Me
            fTINVPRICEExt = New EXT.TINVPriceExt
            fTINVPRICEExt = fTINVPRICEExtCurrent.DeepClone
            fTINVPRICECollExt.Add(fTINVPRICEExt)
        Next
        Return fTINVPRICECollExt
    End Function

    Public Function Serialize() As String
        Dim fCurrentEntityString As String = String.Empty
        Dim fEntityString As String = String.Empty
        For Each fTINVPRICEExt As EXT.TINVPriceExt In Me
            fCurrentEntityString = fTINVPRICEExt.Serialize
            fEntityString = fEntityString & fCurrentEntityString & "|#|"
        Next
        ' For an empty list the loop never runs and the empty text is returned untrimmed.
        If fEntityString.Length > 3 Then fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    ''' <summary>
    ''' Appends to existing items; an empty string adds none.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TINVPriceCollObsExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVPriceCollObsExt)
        ' A single record without "|#|" yields one piece. A piece that fails to parse stops the
        ' loop after earlier records were added and announced.
        Dim fTINVPRICEs As String() = Split(pString, "|#|")
        For Each fTINVPRICECurrent As String In fTINVPRICEs
            Dim fTINVPRICEExt As New EXT.TINVPriceExt
            fTINVPRICEExt.Deserialize(fTINVPRICECurrent)
            MyBase.Add(fTINVPRICEExt)
        Next
        Return DirectCast(Me, EXT.TINVPriceCollObsExt)
    End Function

End Class
#End Region
End Namespace
