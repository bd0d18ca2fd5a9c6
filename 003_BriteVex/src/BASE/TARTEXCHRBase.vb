' Holds one exchange-rate record of two currency codes, a decimal rate, a start date-time and a
' spare text field, plus two collections of such records. Each record property stores into its
' private backing field and then calls NotifyPropertyChanged with its own name, and the other
' methods here read and write the values through those properties. A record becomes text by
' joining its five values with "|@|", and a collection joins its records' texts with "|#|".
' Deserialize on either splits on the same markers. FillStruct and FillType copy the same five
' values to and from STRUCT.TARTEXCHRStruct, and the Thrift pair does the same by late binding on
' any object.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

Namespace BASE

''' <summary>
''' ShallowClone casts Me to EXT.TARTEXCHRExt, and Deserialize returns Me as that type, so both work
''' only when the instance is EXT.TARTEXCHRExt or derives from it.
''' </summary>
<Serializable()> Public Class TARTEXCHRBase
    Inherits WellaVan.GLBTypeBase

#Region "TARTEXCHR_Properties"

    ''' <summary>
    ''' Backing fields for the five fld properties. Code in this class writes them only through the
    ''' properties, so each write is notified.
    ''' </summary>
    Private pvCurrency1 As String
    Private pvCurrency2 As String
    Private pvExchangeRate As Decimal
    Private pvStartDateTime As Date
    Private pvDummy20 As String

#End Region
#Region "TARTEXCHR_Constructors"

    Public Sub New()

    End Sub

#End Region
#Region "TARTEXCHR_Functions"

    ''' <summary>
    ''' Each reset goes through a setter, so NotifyPropertyChanged fires five times. Assigning
    ''' Nothing to a Date leaves Date.MinValue, and the rate becomes zero.
    ''' </summary>
    Public Overrides Sub Clear()

        fldCurrency1 = String.Empty
        fldCurrency2 = String.Empty
        fldExchangeRate = 0.0
        fldStartDateTime = Nothing
        fldDummy20 = String.Empty

    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field, base-class fields included, into a new object of the
    ''' same runtime type. DirectCast then throws InvalidCastException if that type is not
    ''' EXT.TARTEXCHRExt or derived from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TARTEXCHRExt

        Return DirectCast(MemberwiseClone(), EXT.TARTEXCHRExt)

    End Function

    ''' <summary>
    ''' Builds a fresh EXT.TARTEXCHRExt and copies the five values through its setters. Anything
    ''' else the object holds stays as the new object's constructor sets it, unlike in ShallowClone.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTEXCHRExt

        Dim pNewTARTEXCHR As New EXT.TARTEXCHRExt

        pNewTARTEXCHR.fldCurrency1 = fldCurrency1
        pNewTARTEXCHR.fldCurrency2 = fldCurrency2
        pNewTARTEXCHR.fldExchangeRate = fldExchangeRate
        pNewTARTEXCHR.fldStartDateTime = fldStartDateTime
        pNewTARTEXCHR.fldDummy20 = fldDummy20

        Return pNewTARTEXCHR

    End Function

    ''' <summary>
    ''' A string field that is Nothing is written as empty text. No value may contain "|@|" or
    ''' "|#|", or Deserialize and the collection split it apart.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim pReturnValue As String = String.Empty

        pReturnValue += fldCurrency1 + "|@|"
        pReturnValue += fldCurrency2 + "|@|"
        ' Decimal and Date text follow the current culture, and Deserialize converts it back under
        ' the current culture, so write and read under the same one. For example, a rate of 1.25
        ' may come out as "1,25".
        pReturnValue += fldExchangeRate.ToString + "|@|"
        pReturnValue += fldStartDateTime.ToString + "|@|"
        pReturnValue += fldDummy20 + "|@|"

        ' Drops the trailing "|@|". The text here always has at least the five markers, 15
        ' characters, so Remove cannot go out of range.
        pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)

        Return pReturnValue

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTEXCHRExt

        ' Split gives one part more than there are markers, so a serialized record gives five
        ' parts. "EUR|@|USD" gives only two: fldCurrency1 and fldCurrency2 are set, then reading
        ' pArr(2) throws IndexOutOfRangeException and leaves the record half filled. Parts after
        ' the fifth are ignored.
        Dim pArr() As String = Split(pString, "|@|")

        fldCurrency1 = pArr(0)
        fldCurrency2 = pArr(1)
        ' With Option Strict Off the text is converted to Decimal at run time. Text that is not a
        ' number throws InvalidCastException after the two currency fields are already set.
        fldExchangeRate = pArr(2)
        ' Converted to Date at run time, as with the rate. Text that is not a date, empty text
        ' included, throws.
        fldStartDateTime = pArr(3)
        fldDummy20 = pArr(4)

        ' The record is filled in place and Me is returned, so a call can be chained on a new
        ' instance.
        Return Me

    End Function

    ''' <summary>
    ''' Copies the five values into a new STRUCT.TARTEXCHRStruct. FillType does the reverse.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTEXCHRStruct

        Dim pTARTEXCHRStruct As New STRUCT.TARTEXCHRStruct

        pTARTEXCHRStruct.fldCurrency1 = fldCurrency1
        pTARTEXCHRStruct.fldCurrency2 = fldCurrency2
        pTARTEXCHRStruct.fldExchangeRate = fldExchangeRate
        pTARTEXCHRStruct.fldStartDateTime = fldStartDateTime
        pTARTEXCHRStruct.fldDummy20 = fldDummy20

        Return pTARTEXCHRStruct

    End Function

    ''' <summary>
    ''' Each assignment goes through a setter, so loading a struct fires NotifyPropertyChanged five
    ''' times.
    ''' </summary>
    Public Sub FillType(ByVal pTARTEXCHRStruct As STRUCT.TARTEXCHRStruct)

        fldCurrency1 = pTARTEXCHRStruct.fldCurrency1
        fldCurrency2 = pTARTEXCHRStruct.fldCurrency2
        fldExchangeRate = pTARTEXCHRStruct.fldExchangeRate
        fldStartDateTime = pTARTEXCHRStruct.fldStartDateTime
        fldDummy20 = pTARTEXCHRStruct.fldDummy20

    End Sub

    ''' <summary>
    ''' Option Strict Off makes these member accesses late bound. Any object with settable members
    ''' of these five names works, and a missing member throws MissingMemberException only when its
    ''' line runs, after the earlier members were set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTEXCHRStruct As Object)


        pTARTEXCHRStruct.fldCurrency1 = fldCurrency1
        pTARTEXCHRStruct.fldCurrency2 = fldCurrency2
        pTARTEXCHRStruct.fldExchangeRate = fldExchangeRate
        pTARTEXCHRStruct.fldStartDateTime = fldStartDateTime
        pTARTEXCHRStruct.fldDummy20 = fldDummy20

    End Sub

    ''' <summary>
    ''' Values are read by late binding and converted to each property's type at run time. A value
    ''' that cannot be converted throws there, with the earlier fields already changed.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTEXCHRStruct As Object)

        fldCurrency1 = pTARTEXCHRStruct.fldCurrency1
        fldCurrency2 = pTARTEXCHRStruct.fldCurrency2
        fldExchangeRate = pTARTEXCHRStruct.fldExchangeRate
        fldStartDateTime = pTARTEXCHRStruct.fldStartDateTime
        fldDummy20 = pTARTEXCHRStruct.fldDummy20

    End Sub

#End Region
#Region "TARTEXCHR_Interfaces"

    ''' <summary>
    ''' Each getter returns its backing field by assigning to the property name. Each setter calls
    ''' NotifyPropertyChanged on every set, even when the value is unchanged.
    ''' </summary>
    Public Overridable Property fldCurrency1() As String
        Get
            fldCurrency1 = pvCurrency1
        End Get
        Set(ByVal Value As String)
            pvCurrency1 = Value
            NotifyPropertyChanged("fldCurrency1")
        End Set
    End Property

    Public Overridable Property fldCurrency2() As String
        Get
            fldCurrency2 = pvCurrency2
        End Get
        Set(ByVal Value As String)
            pvCurrency2 = Value
            NotifyPropertyChanged("fldCurrency2")
        End Set
    End Property

    Public Overridable Property fldExchangeRate() As Decimal
        Get
            fldExchangeRate = pvExchangeRate
        End Get
        Set(ByVal Value As Decimal)
            pvExchangeRate = Value
            NotifyPropertyChanged("fldExchangeRate")
        End Set
    End Property

    Public Overridable Property fldStartDateTime() As Date
        Get
            fldStartDateTime = pvStartDateTime
        End Get
        Set(ByVal Value As Date)
            pvStartDateTime = Value
            NotifyPropertyChanged("fldStartDateTime")
        End Set
    End Property

    Public Overridable Property fldDummy20() As String
        Get
            fldDummy20 = pvDummy20
        End Get
        Set(ByVal Value As String)
            pvDummy20 = Value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Deserialize returns Me narrowed to EXT.TARTEXCHRCollExt, which succeeds only when the instance
''' is of that type.
''' </summary>
<Serializable()> Public Class TARTEXCHRCollBase
    Inherits Collection(Of EXT.TARTEXCHRExt)

#Region "TARTEXCHR_CurrencyEx_Functions"

    ''' <summary>
    ''' The clone has its own backing list holding the same items, so adding or removing through
    ''' either instance does not show in the other.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As Collection(Of EXT.TARTEXCHRExt)

        Dim pNewTARTEXCHRColl As New EXT.TARTEXCHRCollExt
        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pNewTARTEXCHRColl.Add(pTARTEXCHR)
        Next
        Return pNewTARTEXCHRColl

    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so editing a record in the clone leaves the
    ''' matching record in the original unchanged.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As Collection(Of EXT.TARTEXCHRExt)

        Dim pNewTARTEXCHRColl As New EXT.TARTEXCHRCollExt

        Dim pNewTARTEXCHR As EXT.TARTEXCHRExt

        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pNewTARTEXCHR = New EXT.TARTEXCHRExt
            pNewTARTEXCHR = pTARTEXCHR.DeepClone
            pNewTARTEXCHRColl.Add(pNewTARTEXCHR)
        Next

        Return pNewTARTEXCHRColl

    End Function

    Public Function Serialize() As String

        Dim pPartString As String = String.Empty
        Dim pReturnValue As String = String.Empty

        ' Every item must be non-Nothing; a Nothing item throws NullReferenceException when its
        ' Serialize is called.
        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pPartString = pTARTEXCHR.Serialize
            pReturnValue += pPartString + "|#|"
        Next
        ' An empty collection leaves pReturnValue empty, and this check skips it. Otherwise the
        ' last "|#|" is cut: for records serializing as A and B the loop builds "A|#|B|#|" and the
        ' result is "A|#|B".
        If pReturnValue.Length > 3 Then
            pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)
        End If

        Return pReturnValue

    End Function

    ''' <summary>
    ''' Appends to the items already present without clearing them. An empty string, the output of
    ''' Serialize for an empty collection, adds no item. Items added before a failing part stay in
    ''' the collection.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTEXCHRCollExt

        ' Nothing and empty text both return the collection unchanged. Without this check, Split
        ' would give one empty part, and the record's Deserialize would throw on it.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim pArr() As String = Split(pString, "|#|")

        Dim pTARTEXCHR As EXT.TARTEXCHRExt

        For Each pPartString As String In pArr
            pTARTEXCHR = New EXT.TARTEXCHRExt
            pTARTEXCHR.Deserialize(pPartString)
            ' Appending at the end keeps the records in the order they had in the text.
            MyBase.Add(pTARTEXCHR)
        Next

        Return Me

    End Function

#End Region
#Region "TARTEXCHR_CurrencyEx_Constructors"

    Public Sub New()

    End Sub

#End Region

End Class

''' <summary>
''' Same text format and cloning as TARTEXCHRCollBase, over an ObservableCollection, so every Add
''' raises CollectionChanged.
''' </summary>
<Serializable()> Public Class TARTEXCHRCollObsBase
    Inherits ObservableCollection(Of EXT.TARTEXCHRExt)

#Region "TARTEXCHR_CurrencyEx_Functions"

    ''' <summary>
    ''' The clone has its own backing list, as in TARTEXCHRCollBase.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As ObservableCollection(Of EXT.TARTEXCHRExt)

        Dim pNewTARTEXCHRColl As New EXT.TARTEXCHRCollObsExt
        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pNewTARTEXCHRColl.Add(pTARTEXCHR)
        Next
        Return pNewTARTEXCHRColl

    End Function

    ''' <summary>
    ''' Items come from each record's DeepClone. CollectionChanged fires on the new collection once
    ''' per added record, before the caller can subscribe.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As ObservableCollection(Of EXT.TARTEXCHRExt)

        Dim pNewTARTEXCHRColl As New EXT.TARTEXCHRCollObsExt

        Dim pNewTARTEXCHR As EXT.TARTEXCHRExt

        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pNewTARTEXCHR = New EXT.TARTEXCHRExt
            pNewTARTEXCHR = pTARTEXCHR.DeepClone
            pNewTARTEXCHRColl.Add(pNewTARTEXCHR)
        Next

        Return pNewTARTEXCHRColl

    End Function

    Public Function Serialize() As String

        Dim pPartString As String = String.Empty
        Dim pReturnValue As String = String.Empty

        For Each pTARTEXCHR As EXT.TARTEXCHRExt In Me
            pPartString = pTARTEXCHR.Serialize
            pReturnValue += pPartString + "|#|"
        Next
        ' Same join as TARTEXCHRCollBase: an empty collection gives empty text, and otherwise only
        ' the final "|#|" is removed.
        If pReturnValue.Length > 3 Then
            pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)
        End If

        Return pReturnValue

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTEXCHRCollObsExt

        ' Returns Me narrowed to EXT.TARTEXCHRCollObsExt. Existing items are kept, and empty input
        ' adds nothing.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim pArr() As String = Split(pString, "|#|")

        Dim pTARTEXCHR As EXT.TARTEXCHRExt

        For Each pPartString As String In pArr
            pTARTEXCHR = New EXT.TARTEXCHRExt
            pTARTEXCHR.Deserialize(pPartString)
            ' Each append raises its own CollectionChanged event, so loading n records gives n
            ' events.
            MyBase.Add(pTARTEXCHR)
        Next

        Return Me

    End Function

#End Region
#Region "TARTEXCHR_CurrencyEx_Constructors"

    Public Sub New()

    End Sub

#End Region

End Class

End Namespace
