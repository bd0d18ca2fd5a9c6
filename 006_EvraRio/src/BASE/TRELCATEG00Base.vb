' Holds one TRELCATEG00 record as five change-notifying properties and converts it to and from a
' TRELCATEG00Struct, a late-bound object with matching member names, a "|@|"-delimited string, and
' clones. TRELCATEG00CollBase keeps TRELCateg00Ext items and joins their strings with "|#|". It
' reads them back by splitting on that delimiter and deserializing each part. Copies into an
' object go through the fld properties, so every value raises a property-changed notification.
' Clear, DeepClone, Serialize, Deserialize and the four fill methods each list the five fields and
' must change together.
Imports EvraRio.EXT
Imports EvraRio.STRUCT
Imports System.Collections.ObjectModel
Namespace BASE
<Serializable>
Public Class TRELCATEG00Base
    Inherits WellaVan.GLBTypeBase
    Private pvId As Int64
    Private pvDescription As String
    Private pvReserved As Int16
    Private pvSelectable As Int16
    Private pvDummy20 As String

    ''' <summary>
    ''' Each setter raises a notification named by a string literal, even for an unchanged value;
    ''' the literal must match the property name for bound listeners to update.
    ''' </summary>
    Public Overridable Property fldId As Int64
        Get
            Return Me.pvId
        End Get
        Set(ByVal pValue As Int64)
            Me.pvId = pValue
            Me.NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldDescription As String
        Get
            Return Me.pvDescription
        End Get
        Set(ByVal pValue As String)
            Me.pvDescription = pValue
            Me.NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Public Overridable Property fldReserved As Int16
        Get
            Return Me.pvReserved
        End Get
        Set(ByVal pValue As Int16)
            Me.pvReserved = pValue
            Me.NotifyPropertyChanged("fldReserved")
        End Set
    End Property

    Public Overridable Property fldSelectable As Int16
        Get
            Return Me.pvSelectable
        End Get
        Set(ByVal pValue As Int16)
            Me.pvSelectable = pValue
            Me.NotifyPropertyChanged("fldSelectable")
        End Set
    End Property

    Public Overridable Property fldDummy20 As String
        Get
            Return Me.pvDummy20
        End Get
        Set(ByVal pValue As String)
            Me.pvDummy20 = pValue
            Me.NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    ''' <summary>
    ''' Resets through the setters, so five notifications fire. Strings become String.Empty rather
    ''' than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.fldId = 0
        Me.fldDescription = String.Empty
        Me.fldReserved = 0
        Me.fldSelectable = 0
        Me.fldDummy20 = String.Empty
    End Sub

    ''' <summary>
    ''' The cast requires the runtime object to be a TRELCateg00Ext; on a plain TRELCATEG00Base
    ''' instance it throws InvalidCastException.
    ''' </summary>
    Public Overridable Function ShallowClone() As TRELCateg00Ext
        Return CType(MyBase.MemberwiseClone, TRELCateg00Ext)
    End Function

    ''' <summary>
    ''' Always returns a new TRELCateg00Ext, filled through its properties. Shared strings are
    ''' immutable, so no state links the clone to the original.
    ''' </summary>
    Public Overridable Function DeepClone() As TRELCateg00Ext
        Dim lvDeepClone As New TRELCateg00Ext
        lvDeepClone.fldId = Me.fldId
        lvDeepClone.fldDescription = Me.fldDescription
        lvDeepClone.fldReserved = Me.fldReserved
        lvDeepClone.fldSelectable = Me.fldSelectable
        lvDeepClone.fldDummy20 = Me.fldDummy20

        Return lvDeepClone
    End Function

    ''' <summary>
    ''' The five fields are written in declaration order, which Deserialize relies on. A description
    ''' containing "|@|" shifts the later fields on read. A string holding Nothing is written as
    ''' empty.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvType As String = String.Empty
        lvType += Me.fldId.ToString + "|@|"
        lvType += Me.fldDescription + "|@|"
        lvType += Me.fldReserved.ToString + "|@|"
        lvType += Me.fldSelectable.ToString + "|@|"
        lvType += Me.fldDummy20 + "|@|"

        ' Removes the final delimiter and leaves four. Example: Id 5, description "Food", 0, 1 and
        ' an empty last field give "5|@|Food|@|0|@|1|@|", the trailing delimiter standing before
        ' the empty value.
        lvType = lvType.Remove((lvType.Length - 3))

        Return lvType
    End Function

    ''' <summary>
    ''' Reads fields by position into this object and returns it. Fewer than five parts throws
    ''' IndexOutOfRangeException, and a non-numeric numeric part throws InvalidCastException after
    ''' the earlier fields have already been set.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TRELCateg00Ext
        Dim lvArray() As String = Split(pString, "|@|")

        Me.fldId = CType(lvArray(0), Int64)
        Me.fldDescription = CType(lvArray(1), String)
        Me.fldReserved = CType(lvArray(2), Int16)
        Me.fldSelectable = CType(lvArray(3), Int16)
        Me.fldDummy20 = CType(lvArray(4), String)

        Return Me
    End Function

    ''' <summary>
    ''' Returns a new struct holding the five current values, unaffected by later property changes
    ''' on this object.
    ''' </summary>
    Public Function FillStruct() As TRELCATEG00Struct
        Dim lvStruct As New TRELCATEG00Struct
        lvStruct.fldId = Me.fldId
        lvStruct.fldDescription = Me.fldDescription
        lvStruct.fldReserved = Me.fldReserved
        lvStruct.fldSelectable = Me.fldSelectable
        lvStruct.fldDummy20 = Me.fldDummy20
        Return lvStruct
    End Function

    Public Sub FillType(ByVal pTRELCATEG00Struct As TRELCATEG00Struct)
        Me.fldId = pTRELCATEG00Struct.fldId
        Me.fldDescription = pTRELCATEG00Struct.fldDescription
        Me.fldReserved = pTRELCATEG00Struct.fldReserved
        Me.fldSelectable = pTRELCATEG00Struct.fldSelectable
        Me.fldDummy20 = pTRELCATEG00Struct.fldDummy20
    End Sub

    ''' <summary>
    ''' Late-bound by member name at run time, which needs Option Strict Off. Any object exposing
    ''' these fld members works, and a missing member throws MissingMemberException when its line is
    ''' reached.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTRELCATEG00Struct As Object)

        pTRELCATEG00Struct.fldId = Me.fldId
        pTRELCATEG00Struct.fldDescription = Me.fldDescription
        pTRELCATEG00Struct.fldReserved = Me.fldReserved
        pTRELCATEG00Struct.fldSelectable = Me.fldSelectable
        pTRELCATEG00Struct.fldDummy20 = Me.fldDummy20
    End Sub

    Public Sub FillTypeThrift(pTRELCATEG00Struct As Object)
        Me.fldId = pTRELCATEG00Struct.fldId
        Me.fldDescription = pTRELCATEG00Struct.fldDescription
        Me.fldReserved = pTRELCATEG00Struct.fldReserved
        Me.fldSelectable = pTRELCATEG00Struct.fldSelectable
        Me.fldDummy20 = pTRELCATEG00Struct.fldDummy20
    End Sub

End Class
<Serializable>
Public Class TRELCATEG00CollBase
    Inherits Collection(Of TRELCateg00Ext)

    ''' <summary>
    ''' The clone is a new list holding the same items, so adding to or removing from either one
    ''' does not change the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TRELCateg00Ext)
        Dim lvCollExt As New TRELCateg00CollExt
        For Each lvExt As TRELCateg00Ext In Me
            lvCollExt.Add(lvExt)
        Next
        Return lvCollExt
    End Function

    ''' <summary>
    ''' Each item is deep-cloned, so the new list shares no item objects. The enumerator is disposed
    ''' in Finally even if a clone throws.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TRELCateg00Ext)
        Dim lvCollExt As New TRELCateg00CollExt
        Dim lvExt As TRELCateg00Ext
        Dim lvCloneExt As TRELCateg00Ext
        Dim lvEn As IEnumerator(Of TRELCateg00Ext) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvCloneExt = New TRELCateg00Ext
                lvExt = lvEn.Current
                lvCloneExt = lvExt.DeepClone
                lvCollExt.Add(lvCloneExt)
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        Return lvCollExt
    End Function

    Public Function Serialize() As String
        Dim lvElem As String = String.Empty
        Dim lvColl As String = String.Empty
        Dim lvEn As IEnumerator(Of TRELCateg00Ext) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvElem = lvEn.Current.Serialize
                lvColl += lvElem + "|#|"
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        ' An empty list yields an empty string, which Deserialize treats as no items. Otherwise
        ' the trailing "|#|" is removed.
        If lvColl.Length > 3 Then lvColl = lvColl.Remove((lvColl.Length - 3))
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are appended to existing ones. An empty string adds no items.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TRELCateg00CollExt
        If String.IsNullOrEmpty(pString) Then Return Me
        ' Example: "1|@|A|@|0|@|1|@||#|2|@|B|@|0|@|0|@|" splits into two item strings, and each
        ' becomes one new TRELCateg00Ext.
        Dim lvArray() As String = Split(pString, "|#|")
        Dim lvItem As TRELCateg00Ext
        For Each lvElem As String In lvArray
            lvItem = New TRELCateg00Ext
            lvItem.Deserialize(lvElem)
            Me.Add(lvItem)
        Next

        Return Me
    End Function

End Class
End Namespace
