' Holds one link of a tree expressed only as text: a parent pointer code, this pointer's code and
' a trailing text field. As in TBASTREEBase, an item copies itself with ShallowClone or DeepClone,
' turns into '|@|'-separated text with Serialize and back with Deserialize, and converts to and
' from a TBASTREEH00Struct. The plain and observable collections clone item by item and join item
' strings with '|#|'. Every write goes through the notifying setters, so loading and clearing
' notify once per property.
Imports EvdeTec.EXT
Imports EvdeTec.STRUCT
Imports System
Namespace BASE

  ''' <summary>
  ''' Tabela Blaze predstavlja bazu nad kojom su definisana stabla podataka.
  ''' Baza mora imati sledeću kolonu (polje): šifra – tekst na interaktivnom jeziku
  ''' </summary>
  <Serializable()>
  Public Class TBASTREEH00Base
    Inherits WellaVan.GLBTypeBase

#Region "Property Fields Attributes"

    ''' <summary>
    ''' The parent is given by code only; no Int64 id is stored in this type.
    ''' </summary>
    Private pvParentPointerCd As String

    Private pvPointerCd As String

    Private pvDummy20 As String

#End Region

#Region "Public Property"

    ''' <summary>
    ''' fldParentPointerCd attribute
    ''' </summary>
    Public Overridable Property fldParentPointerCd() As String
      Get
        Return Me.pvParentPointerCd
      End Get
      Set(value As String)
        Me.pvParentPointerCd = value
        ' Stored first, then announced, so a listener sees the new value.
        Me.NotifyPropertyChanged("fldParentPointerCd")
      End Set
    End Property


    ''' <summary>
    ''' fldPointerCd attribute
    ''' </summary>
    Public Overridable Property fldPointerCd() As String
      Get
        Return Me.pvPointerCd
      End Get
      Set(value As String)
        Me.pvPointerCd = value
        Me.NotifyPropertyChanged("fldPointerCd")
      End Set
    End Property


    ''' <summary>
    ''' fldDummy20 attribute
    ''' </summary>
    Public Overridable Property fldDummy20() As String
      Get
        Return Me.pvDummy20
      End Get
      Set(value As String)
        Me.pvDummy20 = value
        Me.NotifyPropertyChanged("fldDummy20")
      End Set
    End Property


#End Region

#Region " Clone "

    ''' <summary>
    ''' Three change notifications. Every property ends as String.Empty.
    ''' </summary>
    Public Overrides Sub Clear()

      Me.fldParentPointerCd = String.Empty
      Me.fldPointerCd = String.Empty
      Me.fldDummy20 = String.Empty

    End Sub

    Public Overridable Overloads Function ShallowClone() As EXT.TBASTreeh00Ext
      ' The implicit conversion of the MemberwiseClone result works only when this instance is a
      ' TBASTreeh00Ext or derives from it; otherwise it throws InvalidCastException.
      Return Me.MemberwiseClone()
    End Function

    Public Overridable Overloads Function DeepClone() As EXT.TBASTreeh00Ext
      ' Builds a plain EXT.TBASTreeh00Ext whatever the runtime type of Me, so fields added by a
      ' derived type are not copied.
      Dim lvTBlobClone As New EXT.TBASTreeh00Ext
      With lvTBlobClone
        .fldParentPointerCd = Me.fldParentPointerCd
        .fldPointerCd = Me.fldPointerCd
        .fldDummy20 = Me.fldDummy20
      End With
      Return lvTBlobClone
    End Function

#End Region

#Region " Serialize "

    Public Overridable Overloads Function Serialize() As String
      Dim oSerializer As String = String.Empty
      oSerializer &= Me.fldParentPointerCd & "|@|"
      oSerializer &= Me.fldPointerCd & "|@|"
      oSerializer &= Me.fldDummy20 & "|@|"
      ' All three fields are text, so the result is just them joined by '|@|'. Example: 'P', 'C',
      ' '' gives 'P|@|C|@||@|' before the Remove and 'P|@|C|@|' after it; an all-empty item gives
      ' '|@||@|'.
      oSerializer = oSerializer.Remove(oSerializer.Length - 3)
      Return oSerializer
    End Function

    Public Overridable Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeh00Ext
      ' Serialize always writes two separators, so its output splits into three pieces; fewer
      ' pieces make oFields(2) throw IndexOutOfRangeException. No conversion happens, so any text
      ' is accepted.
      Dim oFields() As String = Split(pString, "|@|")
      Me.fldParentPointerCd = oFields(0)
      Me.fldPointerCd = oFields(1)
      Me.fldDummy20 = oFields(2)
      ' Updates this instance in place and returns it converted to EXT.TBASTreeh00Ext, which
      ' succeeds only when it is one.
      Return Me
    End Function

#End Region

#Region " Convertors "

    Function FillStruct() As STRUCT.TBASTREEH00Struct
      ' Copies the three fields into a new TBASTREEH00Struct; FillType is the reverse.
      Dim pvStruct = New STRUCT.TBASTREEH00Struct
      With pvStruct
        .fldParentPointerCd = Me.fldParentPointerCd
        .fldPointerCd = Me.fldPointerCd
        .fldDummy20 = Me.fldDummy20
      End With
      Return pvStruct
    End Function

    Sub FillType(ByVal pTBASTREEH00Struct As STRUCT.TBASTREEH00Struct)
      With pTBASTREEH00Struct
        ' Writes through the setters, so loading from a struct gives three notifications.
        Me.fldParentPointerCd = .fldParentPointerCd
        Me.fldPointerCd = .fldPointerCd
        Me.fldDummy20 = .fldDummy20
      End With
    End Sub

#End Region

  End Class


  ''' <summary>
  ''' Plain ordered list of EXT.TBASTreeh00Ext items; as a Collection(Of T) it raises no
  ''' collection-changed events.
  ''' </summary>
  <Serializable()>
  Public Class TBASTREEH00CollBase
    Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASTreeh00Ext)


    Public Sub New()
      MyBase.New()

    End Sub

#Region " Clone "

    Public Overridable Overloads Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TBASTreeh00Ext)
      ' Same item objects in a new list; edits to an item show through both.
      Dim lvTBlobCollClone As New EXT.TBASTreeh00CollExt
      For Each lvTBlobItem As EXT.TBASTreeh00Ext In Me
        lvTBlobCollClone.Add(lvTBlobItem)
      Next
      Return lvTBlobCollClone
    End Function

    Public Overridable Overloads Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TBASTreeh00Ext)

      Dim lvTBlobCollClone As New EXT.TBASTreeh00CollExt
      Dim lvTBlobClone As EXT.TBASTreeh00Ext

      For Each lvTBlobItem As EXT.TBASTreeh00Ext In Me
        lvTBlobClone = New EXT.TBASTreeh00Ext
        ' Each item's own DeepClone makes the copy, so no item object is shared.
        lvTBlobClone = lvTBlobItem.DeepClone
        lvTBlobCollClone.Add(lvTBlobClone)
      Next

      Return lvTBlobCollClone
    End Function

#End Region

#Region " Serialize "

    Public Overloads Function Serialize() As String
      Dim oSerializeElement = String.Empty
      Dim oSerializer As String = String.Empty
      For Each oElement As EXT.TBASTreeh00Ext In Me
        oSerializeElement = oElement.Serialize
        ' '|#|' separates items, while '|@|' separates fields inside one item.
        oSerializer &= oSerializeElement & "|#|"
      Next
      ' Even an all-empty item contributes '|@||@|' plus '|#|', nine characters, so only an empty
      ' collection skips the trim and returns String.Empty.
      If oSerializer.Length > 3 Then
        oSerializer = oSerializer.Remove(oSerializer.Length - 3)
      End If
      Return oSerializer
    End Function

    Public Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeh00CollExt
      ' Null or empty input leaves the list unchanged, matching the empty collection's serialized
      ' form.
      If String.IsNullOrEmpty(pString) Then
        Return Me
      End If
      ' Parsed items are appended after the existing ones; nothing is cleared first.
      Dim oDeserializeElement As String() = Split(pString, "|#|")
      Dim oElement As EXT.TBASTreeh00Ext
      For Each oItem As String In oDeserializeElement
        oElement = New EXT.TBASTreeh00Ext
        oElement.Deserialize(oItem)
        MyBase.Add(oElement)
      Next
      Return Me
    End Function

#End Region

  End Class

#Region "Workable collection (supports INotifyCollectionChanged interface"

  ''' <summary>
  ''' Same behaviour as TBASTREEH00CollBase but on ObservableCollection, so each Add raises
  ''' CollectionChanged.
  ''' </summary>
  <Serializable()>
  Public Class TBASTREEH00CollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeh00Ext)

    Public Sub New()
      MyBase.New()
    End Sub

#Region " Clone "

    Public Overridable Overloads Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeh00Ext)
      ' Shares the item objects with this list; only list membership is separate.
      Dim lvTBlobCollClone As New EXT.TBASTreeh00CollObsExt
      For Each lvTBlobItem As EXT.TBASTreeh00Ext In Me
        lvTBlobCollClone.Add(lvTBlobItem)
      Next
      Return lvTBlobCollClone
    End Function

    Public Overridable Overloads Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeh00Ext)
      Dim lvTBlobCollClone As New EXT.TBASTreeh00CollObsExt
      Dim lvTBlobClone As EXT.TBASTreeh00Ext
      For Each lvTBlobItem As EXT.TBASTreeh00Ext In Me
        lvTBlobClone = New EXT.TBASTreeh00Ext
        lvTBlobClone = lvTBlobItem.DeepClone
        lvTBlobCollClone.Add(lvTBlobClone)
      Next
      Return lvTBlobCollClone
    End Function

#End Region

#Region " Serialize "

    Public Overloads Function Serialize() As String
      Dim oSerializeElement = String.Empty
      Dim oSerializer As String = String.Empty
      For Each oElement As EXT.TBASTreeh00Ext In Me
        oSerializeElement = oElement.Serialize
        oSerializer &= oSerializeElement & "|#|"
      Next
      ' Skips the trim only for an empty list, which returns String.Empty.
      If oSerializer.Length > 3 Then
        oSerializer = oSerializer.Remove(oSerializer.Length - 3)
      End If
      Return oSerializer
    End Function

    Public Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeh00CollObsExt
      If String.IsNullOrEmpty(pString) Then
        Return Me
      End If
      ' Appends without clearing, so n parsed items raise n CollectionChanged events on this list.
      Dim oDeserializeElement As String() = Split(pString, "|#|")
      Dim oElement As EXT.TBASTreeh00Ext
      For Each oItem As String In oDeserializeElement
        oElement = New EXT.TBASTreeh00Ext
        oElement.Deserialize(oItem)
        MyBase.Add(oElement)
      Next
      Return Me
    End Function

#End Region

  End Class

#End Region

End Namespace
