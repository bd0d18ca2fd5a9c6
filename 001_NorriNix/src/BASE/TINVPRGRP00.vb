' Holds one TINVPRGRP00 record as a bindable object, with a plain and an observable list over its
' extended form. Every property setter passes its name to the base's NotifyPropertyChanged, so
' Clear, DeepClone, Deserialize and the Fill methods raise one notification per field. A record
' converts to and from "|@|"-separated text, STRUCT.TINVPRGRP00Struct and a late-bound object, and
' the lists chain record texts with "|#|". Each writer and its reader list the five fields in the
' same order, so any field change has to touch both.
Imports WellaVan

Namespace BASE
#Region "Type"
<Serializable()> _
Public Class TINVPRGRP00Base
    Inherits GLBTypeBase

    Private pvId As Long
    Public Overridable Property fldId() As Long
        Get
            Return pvId
        End Get
        Set(Value As Long)
            pvId = Value
            ' Notifies on every assignment, even when the value is unchanged.
            MyBase.NotifyPropertyChanged("fldId")
        End Set
    End Property

    Private pvDescription As String
    Public Overridable Property fldDescription() As String
        Get
            Return pvDescription
        End Get
        Set(Value As String)
            pvDescription = Value
            MyBase.NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Private pvReserved As Short
    Public Overridable Property fldReserved() As Short
        Get
            Return pvReserved
        End Get
        Set(Value As Short)
            pvReserved = Value
            MyBase.NotifyPropertyChanged("fldReserved")
        End Set
    End Property

    Private pvSelectable As Short
    Public Overridable Property fldSelectable() As Short
        Get
            Return pvSelectable
        End Get
        Set(Value As Short)
            pvSelectable = Value
            MyBase.NotifyPropertyChanged("fldSelectable")
        End Set
    End Property

    Private pvDummy20 As String
    Public Overridable Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(Value As String)
            pvDummy20 = Value
            MyBase.NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    ''' <summary>
    ''' After this, Serialize produces "0|@||@|0|@|0|@|" because strings hold empty text rather than
    ''' Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldId = 0
        fldDescription = String.Empty
        fldReserved = 0
        fldSelectable = 0
        fldDummy20 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field value into a new object of the same runtime type. The
    ''' cast succeeds only when this instance is a TINVPrgrp00Ext.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TINVPrgrp00Ext
        Return DirectCast(MemberwiseClone(), EXT.TINVPrgrp00Ext)
    End Function

    ''' <summary>
    ''' Builds a fresh TINVPrgrp00Ext and sets the five properties one by one, so the copy raises
    ''' its own notifications as it is filled. Only these five properties are carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TINVPrgrp00Ext
        Dim fTINVPRGRP00Ext As New EXT.TINVPrgrp00Ext
        fTINVPRGRP00Ext.fldId = fldId
        fTINVPRGRP00Ext.fldDescription = fldDescription
        fTINVPRGRP00Ext.fldReserved = fldReserved
        fTINVPRGRP00Ext.fldSelectable = fldSelectable
        fTINVPRGRP00Ext.fldDummy20 = fldDummy20
        Return fTINVPRGRP00Ext
    End Function

    ''' <summary>
    ''' Field order here must match the indices in Deserialize. A value containing "|@|" or "|#|"
    ''' would be split apart when read back. A string field that is Nothing is written as empty
    ''' text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim fEntityString As String = String.Empty
        fEntityString = fEntityString & fldId.ToString & "|@|"
        fEntityString = fEntityString & fldDescription & "|@|"
        fEntityString = fEntityString & fldReserved.ToString & "|@|"
        fEntityString = fEntityString & fldSelectable.ToString & "|@|"
        fEntityString = fEntityString & fldDummy20 & "|@|"
        ' Drops the trailing "|@|": Id 7, Description "Gold", Reserved 0, Selectable 1 and an
        ' empty fldDummy20 give "7|@|Gold|@|0|@|1|@|". The empty last field shows as nothing after
        ' the final separator.
        fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVPrgrp00Ext
        ' Split keeps empty pieces, so "7|@|Gold|@|0|@|1|@|" yields five entries, the last one
        ' empty. Extra pieces are ignored.
        Dim fTINVPRGRP00s As String() = Split(pString, "|@|")
        ' String-to-number assignment relies on implicit conversion, and an empty or non-numeric
        ' id throws InvalidCastException. Text with fewer than five pieces throws
        ' IndexOutOfRangeException after the earlier fields are already set.
        fldId = fTINVPRGRP00s(0)
        fldDescription = fTINVPRGRP00s(1)
        ' A number outside the Short range, for example "40000", throws OverflowException.
        fldReserved = fTINVPRGRP00s(2)
        fldSelectable = fTINVPRGRP00s(3)
        fldDummy20 = fTINVPRGRP00s(4)
        ' Returns this same instance, so the call can be chained. The cast fails unless the object
        ' is a TINVPrgrp00Ext.
        Return DirectCast(Me, EXT.TINVPrgrp00Ext)
    End Function

    ''' <summary>
    ''' Writes the same five members that FillType reads back.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TINVPRGRP00Struct
        Dim fTINVPRGRP00Struct As New STRUCT.TINVPRGRP00Struct
        fTINVPRGRP00Struct.fldId = fldId
        fTINVPRGRP00Struct.fldDescription = fldDescription
        fTINVPRGRP00Struct.fldReserved = fldReserved
        fTINVPRGRP00Struct.fldSelectable = fldSelectable
        fTINVPRGRP00Struct.fldDummy20 = fldDummy20
        Return fTINVPRGRP00Struct
    End Function

    Public Sub FillType(ByVal pTINVPRGRP00Struct As STRUCT.TINVPRGRP00Struct)
        fldId = pTINVPRGRP00Struct.fldId
        fldDescription = pTINVPRGRP00Struct.fldDescription
        fldReserved = pTINVPRGRP00Struct.fldReserved
        fldSelectable = pTINVPRGRP00Struct.fldSelectable
        fldDummy20 = pTINVPRGRP00Struct.fldDummy20
    End Sub

    ''' <summary>
    ''' The target is late-bound, so member names are looked up at run time. Any object with members
    ''' of these names works, and a missing one throws MissingMemberException only when this line
    ''' runs.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVPRGRP00Struct As Object)
        pTINVPRGRP00Struct.fldId = fldId
        pTINVPRGRP00Struct.fldDescription = fldDescription
        pTINVPRGRP00Struct.fldReserved = fldReserved
        pTINVPRGRP00Struct.fldSelectable = fldSelectable
        pTINVPRGRP00Struct.fldDummy20 = fldDummy20
    End Sub

    Public Sub FillTypeThrift(ByVal pTINVPRGRP00Struct As Object)
        ' Each value read here is converted to the property type at run time. A value that does
        ' not fit Long or Short fails on its own line and leaves the later fields unchanged.
        fldId = pTINVPRGRP00Struct.fldId
        fldDescription = pTINVPRGRP00Struct.fldDescription
        fldReserved = pTINVPRGRP00Struct.fldReserved
        fldSelectable = pTINVPRGRP00Struct.fldSelectable
        fldDummy20 = pTINVPRGRP00Struct.fldDummy20
    End Sub

End Class

''' <summary>
''' A plain Collection of the same records that raises no change events. Its text format matches the
''' observable list below.
''' </summary>
<Serializable()> _
Public Class TINVPRGRP00CollBase
    Inherits ObjectModel.Collection(Of EXT.TINVPrgrp00Ext)

    ''' <summary>
    ''' The copy is a new list holding the same items, so changes through one do not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TINVPrgrp00Ext)
        Dim fTINVPRGRP00CollExt As New EXT.TINVPrgrp00CollExt
        For Each fTINVPRGRP00ExtCurrent As EXT.TINVPrgrp00Ext In Me
            fTINVPRGRP00CollExt.Add(fTINVPRGRP00ExtCurrent)
        Next
        Return fTINVPRGRP00CollExt
    End Function

    ''' <summary>
    ''' Each added item is the result of the record's DeepClone rather than the record itself.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TINVPrgrp00Ext)
        Dim fTINVPRGRP00CollExt As New EXT.TINVPrgrp00CollExt
        Dim fTINVPRGRP00Ext As EXT.TINVPrgrp00Ext
        For Each fTINVPRGRP00ExtCurrent As EXT.TINVPrgrp00Ext In Me
            fTINVPRGRP00Ext = New EXT.TINVPrgrp00Ext
            fTINVPRGRP00Ext = fTINVPRGRP00ExtCurrent.DeepClone
            fTINVPRGRP00CollExt.Add(fTINVPRGRP00Ext)
        Next
        Return fTINVPRGRP00CollExt
    End Function

    Public Function Serialize() As String
        Dim fCurrentEntityString As String = String.Empty
        Dim fEntityString As String = String.Empty
        For Each fTINVPRGRP00Ext As EXT.TINVPrgrp00Ext In Me
            fCurrentEntityString = fTINVPRGRP00Ext.Serialize
            fEntityString = fEntityString & fCurrentEntityString & "|#|"
        Next
        ' With records "1|@|A|@|0|@|0|@|" and "2|@|B|@|0|@|1|@|", this trims the result to
        ' "1|@|A|@|0|@|0|@||#|2|@|B|@|0|@|1|@|".
        If fEntityString.Length > 3 Then fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    ''' <summary>
    ''' Appends to existing items. An empty string reads back as an empty collection.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TINVPrgrp00CollExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVPrgrp00CollExt)
        ' Each "|#|"-separated piece becomes a new record through its Deserialize. A piece that
        ' fails to parse throws after earlier pieces were already added.
        Dim fTINVPRGRP00s As String() = Split(pString, "|#|")
        For Each fTINVPRGRP00Current As String In fTINVPRGRP00s
            Dim fTINVPRGRP00Ext As New EXT.TINVPrgrp00Ext
            fTINVPRGRP00Ext.Deserialize(fTINVPRGRP00Current)
            MyBase.Add(fTINVPRGRP00Ext)
        Next
        Return DirectCast(Me, EXT.TINVPrgrp00CollExt)
    End Function

End Class

''' <summary>
''' Behaves like TINVPRGRP00CollBase, but ObservableCollection raises CollectionChanged for every
''' item added, including each one Deserialize appends.
''' </summary>
<Serializable()> _
Public Class TINVPRGRP00CollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TINVPrgrp00Ext)

    ''' <summary>
    ''' A new list holding the same items, so changes through one do not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TINVPrgrp00Ext)
        Dim fTINVPRGRP00CollExt As New EXT.TINVPrgrp00CollObsExt
        For Each fTINVPRGRP00ExtCurrent As EXT.TINVPrgrp00Ext In Me
            fTINVPRGRP00CollExt.Add(fTINVPRGRP00ExtCurrent)
        Next
        Return fTINVPRGRP00CollExt
    End Function

    ''' <summary>
    ''' Items in the copy come from each record's DeepClone.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TINVPrgrp00Ext)
        Dim fTINVPRGRP00CollExt As New EXT.TINVPrgrp00CollObsExt
        Dim fTINVPRGRP00Ext As EXT.TINVPrgrp00Ext
        For Each fTINVPRGRP00ExtCurrent As EXT.TINVPrgrp00Ext In Me
            fTINVPRGRP00Ext = New EXT.TINVPrgrp00Ext
            fTINVPRGRP00Ext = fTINVPRGRP00ExtCurrent.DeepClone
            fTINVPRGRP00CollExt.Add(fTINVPRGRP00Ext)
        Next
        Return fTINVPRGRP00CollExt
    End Function

    Public Function Serialize() As String
        Dim fCurrentEntityString As String = String.Empty
        Dim fEntityString As String = String.Empty
        For Each fTINVPRGRP00Ext As EXT.TINVPrgrp00Ext In Me
            fCurrentEntityString = fTINVPRGRP00Ext.Serialize
            fEntityString = fEntityString & fCurrentEntityString & "|#|"
        Next
        ' An empty list leaves the text empty, and Deserialize reads that back as no items.
        If fEntityString.Length > 3 Then fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    ''' <summary>
    ''' Appends to existing items; an empty string adds none.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TINVPrgrp00CollObsExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVPrgrp00CollObsExt)
        ' Text holding a single record without any "|#|" yields a one-element array.
        Dim fTINVPRGRP00s As String() = Split(pString, "|#|")
        For Each fTINVPRGRP00Current As String In fTINVPRGRP00s
            Dim fTINVPRGRP00Ext As New EXT.TINVPrgrp00Ext
            fTINVPRGRP00Ext.Deserialize(fTINVPRGRP00Current)
            MyBase.Add(fTINVPRGRP00Ext)
        Next
        Return DirectCast(Me, EXT.TINVPrgrp00CollObsExt)
    End Function

End Class
#End Region
End Namespace
