' Holds one record of ten typed fields and converts it between several forms: change-notifying
' properties, delimited text, a struct copy, and a late-bound object whose members use the same
' names. Each setter stores its value and then reports the property name through the base class's
' NotifyPropertyChanged. Clear, DeepClone, Deserialize, FillType and FillTypeThrift all assign
' through those setters, so each of them raises one notification per field. Text uses "|@|"
' between the fields of a record and "|#|" between records. The two collection classes build their
' text from each item's Serialize and rebuild items through each item's Deserialize.
Imports WellaVan
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE
<Serializable()> _
Public Class TARTPUTIMBase
    Inherits GLBTypeBase

    Private pvBrand As String
    Private pvARTCatId As Long
    Private pvSupplPointerTable As String
    Private pvSupplPointerCd As String
    Private pvSupplPointerId As Long
    Private pvWeekDay As Short
    Private pvTime As TimeSpan
    Private pvTargetPercentage As Decimal
    Private pvFlagset1 As Short
    Private pvDummy_100 As String

    ''' <summary>
    ''' The setter does no validation and no equality test, so assigning the value already held
    ''' still raises a notification. The nine properties below follow the same pattern.
    ''' </summary>
    Public Overridable Property fldBrand() As String
        Get
            Return pvBrand
        End Get
        Set(ByVal value As String)
            pvBrand = value
            MyBase.NotifyPropertyChanged("fldBrand")
        End Set
    End Property

    Public Overridable Property fldARTCatId() As Long
        Get
            Return pvARTCatId
        End Get
        Set(ByVal value As Long)
            pvARTCatId = value
            MyBase.NotifyPropertyChanged("fldARTCatId")
        End Set
    End Property

    Public Overridable Property fldSupplPointerTable() As String
        Get
            Return pvSupplPointerTable
        End Get
        Set(ByVal value As String)
            pvSupplPointerTable = value
            MyBase.NotifyPropertyChanged("fldSupplPointerTable")
        End Set
    End Property

    Public Overridable Property fldSupplPointerCd() As String
        Get
            Return pvSupplPointerCd
        End Get
        Set(ByVal value As String)
            pvSupplPointerCd = value
            MyBase.NotifyPropertyChanged("fldSupplPointerCd")
        End Set
    End Property

    Public Overridable Property fldSupplPointerId() As Long
        Get
            Return pvSupplPointerId
        End Get
        Set(ByVal value As Long)
            pvSupplPointerId = value
            MyBase.NotifyPropertyChanged("fldSupplPointerId")
        End Set
    End Property

    Public Overridable Property fldWeekDay() As Short
        Get
            Return pvWeekDay
        End Get
        Set(ByVal value As Short)
            pvWeekDay = value
            MyBase.NotifyPropertyChanged("fldWeekDay")
        End Set
    End Property

    Public Overridable Property fldTime() As TimeSpan
        Get
            Return pvTime
        End Get
        Set(ByVal value As TimeSpan)
            pvTime = value
            MyBase.NotifyPropertyChanged("fldTime")
        End Set
    End Property

    Public Overridable Property fldTargetPercentage() As Decimal
        Get
            Return pvTargetPercentage
        End Get
        Set(ByVal value As Decimal)
            pvTargetPercentage = value
            MyBase.NotifyPropertyChanged("fldTargetPercentage")
        End Set
    End Property

    Public Overridable Property fldFlagset1() As Short
        Get
            Return pvFlagset1
        End Get
        Set(ByVal value As Short)
            pvFlagset1 = value
            MyBase.NotifyPropertyChanged("fldFlagset1")
        End Set
    End Property

    Public Overridable Property fldDummy_100() As String
        Get
            Return pvDummy_100
        End Get
        Set(ByVal value As String)
            pvDummy_100 = value
            MyBase.NotifyPropertyChanged("fldDummy_100")
        End Set
    End Property

    ''' <summary>
    ''' Resets through the properties, not the fields, so each of the ten fields raises its own
    ''' notification. Strings become empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldBrand = String.Empty
        fldARTCatId = 0

        fldSupplPointerTable = String.Empty
        fldSupplPointerCd = String.Empty
        fldSupplPointerId = 0
        fldWeekDay = 0
        ' New TimeSpan has zero length, which Serialize writes as 00:00:00.
        fldTime = New TimeSpan
        fldTargetPercentage = 0
        fldFlagset1 = 0
        fldDummy_100 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field value, base-class fields included, and raises no
    ''' notification. The ten fields here are strings and value types, so the copy holds nothing
    ''' from them that one object can change under the other. DirectCast throws InvalidCastException
    ''' unless this instance is a TARTPUTIMExt.
    ''' </summary>
    Public Overridable Function ShallowClone() As TARTPUTIMExt
        Return DirectCast(Me.MemberwiseClone(), TARTPUTIMExt)
    End Function

    Public Overridable Function DeepClone() As TARTPUTIMExt
        ' Builds a new TARTPUTIMExt and copies only the ten fields declared here, through its
        ' setters. The clone therefore raises its own notifications, and anything else on it is as
        ' a newly constructed object leaves it.
        Dim cloned As New TARTPUTIMExt

        cloned.fldBrand = fldBrand
        cloned.fldARTCatId = fldARTCatId

        cloned.fldSupplPointerTable = fldSupplPointerTable
        cloned.fldSupplPointerCd = fldSupplPointerCd
        cloned.fldSupplPointerId = fldSupplPointerId
        cloned.fldWeekDay = fldWeekDay
        cloned.fldTime = fldTime
        cloned.fldTargetPercentage = fldTargetPercentage
        cloned.fldFlagset1 = fldFlagset1
        cloned.fldDummy_100 = fldDummy_100
        Return cloned
    End Function

    ''' <summary>
    ''' Joins the ten fields with "|@|" in the fixed order Deserialize reads by index, so adding or
    ''' reordering a field must change both. A string field that is Nothing is written as empty
    ''' text. No value may contain "|@|" or "|#|", or the fields shift on reading.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim xmlStr As String = String.Empty
        xmlStr &= fldBrand & "|@|"
        xmlStr &= fldARTCatId.ToString & "|@|"

        xmlStr &= fldSupplPointerTable & "|@|"
        xmlStr &= fldSupplPointerCd & "|@|"
        xmlStr &= fldSupplPointerId.ToString & "|@|"
        xmlStr &= fldWeekDay.ToString & "|@|"
        ' TimeSpan.ToString writes the constant form, so one hour thirty becomes "01:30:00".
        ' TimeSpan.Parse in Deserialize reads that form back.
        xmlStr &= fldTime.ToString & "|@|"
        ' Decimal.ToString follows the current culture, so 12.5 may be written as "12,5".
        ' Deserialize converts with the current culture too, so the text reads back correctly only
        ' under the same culture settings.
        xmlStr &= fldTargetPercentage.ToString & "|@|"
        xmlStr &= fldFlagset1.ToString & "|@|"
        xmlStr &= fldDummy_100 & "|@|"
        ' This drops only the final "|@|", so an empty last field still leaves its separator in
        ' place. For example, Brand "A" with every other field cleared gives
        ' "A|@|0|@||@||@|0|@|0|@|00:00:00|@|0|@|0|@|", which splits back into ten pieces.
        xmlStr = xmlStr.Remove(xmlStr.Length - 3)
        Return xmlStr
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TARTPUTIMExt
        Dim aFld() As String

        ' Split returns one piece per separator plus one, so text from Serialize gives exactly
        ' ten. With fewer pieces, indexing past the end throws IndexOutOfRangeException after the
        ' earlier fields are already assigned, which leaves the record partly updated. Extra
        ' pieces are ignored.
        aFld = Split(pString, "|@|")
        fldBrand = aFld(0)
        ' CType throws InvalidCastException on an empty or non-numeric piece. Serialize always
        ' writes digits at this position.
        fldARTCatId = CType(aFld(1), Long)

        fldSupplPointerTable = aFld(2)
        fldSupplPointerCd = aFld(3)
        fldSupplPointerId = CType(aFld(4), Long)
        fldWeekDay = CType(aFld(5), Short)
        fldTime = TimeSpan.Parse(aFld(6))
        fldTargetPercentage = CType(aFld(7), Decimal)
        fldFlagset1 = CType(aFld(8), Short)
        fldDummy_100 = aFld(9)
        ' The record is filled in place and this same instance is returned, not a new one. The
        ' collection classes ignore the return value and use the object they created.
        Return CType(Me, EXT.TARTPUTIMExt)
     End Function

    ''' <summary>
    ''' Copies the ten values into a new TARTPUTIMStruct. This object is only read, so no
    ''' notification is raised.
    ''' </summary>
    Public Function FillStruct() As TARTPUTIMStruct
        Dim aTARTPUTIMStruct As New TARTPUTIMStruct
        aTARTPUTIMStruct.fldBrand = fldBrand
        aTARTPUTIMStruct.fldARTCatId = fldARTCatId

        aTARTPUTIMStruct.fldSupplPointerTable = fldSupplPointerTable
        aTARTPUTIMStruct.fldSupplPointerCd = fldSupplPointerCd
        aTARTPUTIMStruct.fldSupplPointerId = fldSupplPointerId
        aTARTPUTIMStruct.fldWeekDay = fldWeekDay
        aTARTPUTIMStruct.fldTime = fldTime
        aTARTPUTIMStruct.fldTargetPercentage = fldTargetPercentage
        aTARTPUTIMStruct.fldFlagset1 = fldFlagset1
        aTARTPUTIMStruct.fldDummy_100 = fldDummy_100
        Return aTARTPUTIMStruct
    End Function

    ''' <summary>
    ''' Overwrites all ten fields from the given struct through the setters.
    ''' </summary>
    Public Sub FillType(ByVal pTARTPUTIMStruct As TARTPUTIMStruct)
        fldBrand = pTARTPUTIMStruct.fldBrand
        fldARTCatId = pTARTPUTIMStruct.fldARTCatId

        fldSupplPointerTable = pTARTPUTIMStruct.fldSupplPointerTable
        fldSupplPointerCd = pTARTPUTIMStruct.fldSupplPointerCd
        fldSupplPointerId = pTARTPUTIMStruct.fldSupplPointerId
        fldWeekDay = pTARTPUTIMStruct.fldWeekDay
        fldTime = pTARTPUTIMStruct.fldTime
        fldTargetPercentage = pTARTPUTIMStruct.fldTargetPercentage
        fldFlagset1 = pTARTPUTIMStruct.fldFlagset1
        fldDummy_100 = pTARTPUTIMStruct.fldDummy_100
    End Sub

    ''' <summary>
    ''' Each member assignment on an Object is late-bound and resolved by name at run time, so a
    ''' target without one of these members throws MissingMemberException. Because the parameter is
    ''' ByRef, the caller's variable receives the object as it stands after the call.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTPUTIMStruct As Object)
        pTARTPUTIMStruct.fldBrand = fldBrand
        pTARTPUTIMStruct.fldARTCatId = fldARTCatId

        pTARTPUTIMStruct.fldSupplPointerTable = fldSupplPointerTable
        pTARTPUTIMStruct.fldSupplPointerCd = fldSupplPointerCd
        pTARTPUTIMStruct.fldSupplPointerId = fldSupplPointerId
        pTARTPUTIMStruct.fldWeekDay = fldWeekDay
        pTARTPUTIMStruct.fldTime = fldTime
        pTARTPUTIMStruct.fldTargetPercentage = fldTargetPercentage
        pTARTPUTIMStruct.fldFlagset1 = fldFlagset1
        pTARTPUTIMStruct.fldDummy_100 = fldDummy_100
    End Sub

    ''' <summary>
    ''' The late-bound reads are converted to each property's type at run time, and a value that
    ''' cannot convert throws InvalidCastException. The time field alone is converted with an
    ''' explicit cast.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTPUTIMStruct As Object)
        fldBrand = pTARTPUTIMStruct.fldBrand
        fldARTCatId = pTARTPUTIMStruct.fldARTCatId

        fldSupplPointerTable = pTARTPUTIMStruct.fldSupplPointerTable
        fldSupplPointerCd = pTARTPUTIMStruct.fldSupplPointerCd
        fldSupplPointerId = pTARTPUTIMStruct.fldSupplPointerId
        fldWeekDay = pTARTPUTIMStruct.fldWeekDay
        fldTime = CType(pTARTPUTIMStruct.fldTime, System.TimeSpan)
        fldTargetPercentage = pTARTPUTIMStruct.fldTargetPercentage
        fldFlagset1 = pTARTPUTIMStruct.fldFlagset1
        fldDummy_100 = pTARTPUTIMStruct.fldDummy_100
    End Sub

End Class
<Serializable()> _
Public Class TARTPUTIMCollBase
    Inherits System.Collections.ObjectModel.Collection(Of TARTPUTIMExt)

    ''' <summary>
    ''' The clone gets a new item list holding the same items, so adding or removing through either
    ''' does not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TARTPUTIMExt)
        Dim cloned As New TARTPUTIMCollExt
        For Each lvItem As TARTPUTIMExt In Me
            cloned.Add(lvItem)
        Next
        Return cloned
    End Function

    ''' <summary>
    ''' Each item is copied by its own DeepClone, so changing a field on a cloned item leaves the
    ''' original untouched. An item that is Nothing throws NullReferenceException here.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TARTPUTIMExt)
        Dim cloned As New TARTPUTIMCollExt
        Dim enumClone As TARTPUTIMExt
        For Each lvItem As TARTPUTIMExt In Me
            enumClone = New TARTPUTIMExt
            enumClone = lvItem.DeepClone
            cloned.Add(enumClone)
        Next
        Return cloned
    End Function

#Region " Serialization / Deserialization "
    ''' <summary>
    ''' Items whose text is "X" and "Y" give "X|#|Y". An empty collection gives empty text.
    ''' </summary>
    Public Function Serialize() As String
        Dim xmlStr As String = String.Empty
        Dim xmlTmpStr As String = String.Empty
        For Each enumItem As TARTPUTIMExt In Me
            xmlStr = enumItem.Serialize
            xmlTmpStr &= xmlStr & "|#|"
        Next
        ' The check only matters for an empty collection. Any item adds at least its nine "|@|"
        ' separators, so a non-empty result is always longer than three characters.
        If xmlTmpStr.Length > 3 Then xmlTmpStr = xmlTmpStr.Remove(xmlTmpStr.Length - 3)
        Return xmlTmpStr
    End Function

    ''' <summary>
    ''' Appends to the items already present instead of replacing them. An empty string adds no
    ''' item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TARTPUTIMCollExt
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim aArrString() As String
        Dim aItemTARTPUTIM As TARTPUTIMExt

        ' A doubled or trailing "|#|" produces an empty piece, and that item's Deserialize throws
        ' before the item is added. Items added before it stay in the collection.
        aArrString = Split(pString, "|#|")
        For Each itemString As String In aArrString
            aItemTARTPUTIM = New TARTPUTIMExt
            aItemTARTPUTIM.Deserialize(itemString)
            Me.Add(aItemTARTPUTIM)
        Next itemString
        Return CType(Me, EXT.TARTPUTIMCollExt)
    End Function
#End Region

End Class
<Serializable()> _
Public Class TARTPUTIMCollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TARTPUTIMExt)

    ''' <summary>
    ''' Gets a new item list holding the same items, as the plain collection does.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTPUTIMExt)
        Dim cloned As New TARTPUTIMCollObsExt
        For Each lvItem As TARTPUTIMExt In Me
            cloned.Add(lvItem)
        Next
        Return cloned
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTPUTIMExt)
        Dim cloned As New TARTPUTIMCollObsExt
        Dim enumClone As TARTPUTIMExt
        For Each lvItem As TARTPUTIMExt In Me
            enumClone = New TARTPUTIMExt
            enumClone = lvItem.DeepClone
            cloned.Add(enumClone)
        Next
        Return cloned
    End Function

#Region " Serialization / Deserialization "
    ''' <summary>
    ''' Writes the same text as the plain collection's Serialize, so either class can read what the
    ''' other wrote.
    ''' </summary>
    Public Function Serialize() As String
        Dim xmlStr As String = String.Empty
        Dim xmlTmpStr As String = String.Empty
        For Each enumItem As TARTPUTIMExt In Me
            xmlStr = enumItem.Serialize
            xmlTmpStr &= xmlStr & "|#|"
        Next
        If xmlTmpStr.Length > 3 Then xmlTmpStr = xmlTmpStr.Remove(xmlTmpStr.Length - 3)
        Return xmlTmpStr
    End Function

    ''' <summary>
    ''' Items are added one at a time through Add, so listeners receive one CollectionChanged event
    ''' per record.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TARTPUTIMCollObsExt
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim aArrString() As String
        Dim aItemTARTPUTIM As TARTPUTIMExt

        aArrString = Split(pString, "|#|")
        For Each itemString As String In aArrString
            aItemTARTPUTIM = New TARTPUTIMExt
            aItemTARTPUTIM.Deserialize(itemString)
            Me.Add(aItemTARTPUTIM)
        Next itemString
        Return CType(Me, EXT.TARTPUTIMCollObsExt)
    End Function
#End Region

End Class
End Namespace
