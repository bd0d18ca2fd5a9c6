' Holds one tree node: its id, its parent's id, a pointer given both as code and as id, a sort
' number, a system flag and a trailing text field. An item copies itself with ShallowClone or
' DeepClone, flattens to '|@|'-separated text with Serialize and reads it back with Deserialize,
' and moves to and from a TBASTREEStruct with FillStruct and FillType. The plain and the
' observable collection clone item by item and serialize by joining each item's text with '|#|',
' so the two formats nest and must keep different separators. Every write goes through the
' notifying setters, so Clear, Deserialize and FillType each make one NotifyPropertyChanged call
' per property.
Imports EvdeTec.EXT
Imports EvdeTec.STRUCT
Imports System
Namespace BASE

    ''' <summary>
    ''' Tabela Baze predstavlja bazu nad kojom su definisana stabla podataka.
    ''' Baza mora imati sledeću kolonu (polje): šifra – tekst na interaktivnom jeziku
    ''' </summary>
    <Serializable()>
    Public Class TBASTREEBase
        Inherits WellaVan.GLBTypeBase

#Region "Property Fields Attributes"

        ''' <summary>
        ''' Serialized first and read back with CLng, so its stored text must stay numeric.
        ''' </summary>
        Private pvId As Int64

        ''' <summary>
        ''' 0 on a new instance and after Clear.
        ''' </summary>
        Private pvParentId As Int64

        Private pvPointerCd As String

        Private pvPointerId As Int64

        ''' <summary>
        ''' Integer rather than Int64: Deserialize reads it with CInt, so stored text outside the
        ''' Int32 range throws OverflowException.
        ''' </summary>
        Private pvSortNr As Integer

        ''' <summary>
        ''' Serialize writes it with Boolean.ToString as 'True' or 'False', which CBool parses back.
        ''' </summary>
        Private pvSystemIndicator As Boolean

        Private pvDummy20 As String

#End Region

#Region "Public Property"

        ''' <summary>
        ''' fldId attribute
        ''' </summary>
        Public Overridable Property fldId() As Int64
            Get
                Return Me.pvId
            End Get
            Set(value As Int64)
                Me.pvId = value
                Me.NotifyPropertyChanged("fldId")
            End Set
        End Property


        ''' <summary>
        ''' fldParentId attribute
        ''' </summary>
        Public Overridable Property fldParentId() As Int64
            Get
                Return Me.pvParentId
            End Get
            Set(value As Int64)
                Me.pvParentId = value
                Me.NotifyPropertyChanged("fldParentId")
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
        ''' fldPointerId attribute
        ''' </summary>
        Public Overridable Property fldPointerId() As Int64
            Get
                Return Me.pvPointerId
            End Get
            Set(value As Int64)
                Me.pvPointerId = value
                Me.NotifyPropertyChanged("fldPointerId")
            End Set
        End Property


        ''' <summary>
        ''' fldSortNr attribute
        ''' </summary>
        Public Overridable Property fldSortNr() As Integer
            Get
                Return Me.pvSortNr
            End Get
            Set(value As Integer)
                Me.pvSortNr = value
                Me.NotifyPropertyChanged("fldSortNr")
            End Set
        End Property


        ''' <summary>
        ''' fldSystemIndicator attribute
        ''' </summary>
        Public Overridable Property fldSystemIndicator() As Boolean
            Get
                Return Me.pvSystemIndicator
            End Get
            Set(value As Boolean)
                Me.pvSystemIndicator = value
                Me.NotifyPropertyChanged("fldSystemIndicator")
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
        ''' Resets via the setters, one notification per property. It leaves fldPointerCd and
        ''' fldDummy20 as String.Empty.
        ''' </summary>
        Public Overrides Sub Clear()

            ' After this, Serialize yields '0|@|0|@||@|0|@|0|@|False|@|', the empty text fields
            ' showing as nothing between separators.
            Me.fldId = 0
            Me.fldParentId = 0
            Me.fldPointerCd = String.Empty
            Me.fldPointerId = 0
            Me.fldSortNr = 0
            Me.fldSystemIndicator = False
            Me.fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' The implicit conversion of the MemberwiseClone result works only when this instance is a
        ''' TBASTreeExt or derives from it; otherwise it throws InvalidCastException.
        ''' </summary>
        Public Overridable Overloads Function ShallowClone() As EXT.TBASTreeExt
            Return Me.MemberwiseClone()
        End Function

        Public Overridable Overloads Function DeepClone() As EXT.TBASTreeExt
            ' Always builds a plain EXT.TBASTreeExt whatever the runtime type of Me, so no cast is
            ' needed, but fields added by a derived type are not copied.
            Dim lvTBlobClone As New EXT.TBASTreeExt
            With lvTBlobClone
                .fldId = Me.fldId
                .fldParentId = Me.fldParentId
                .fldPointerCd = Me.fldPointerCd
                .fldPointerId = Me.fldPointerId
                .fldSortNr = Me.fldSortNr
                .fldSystemIndicator = Me.fldSystemIndicator
                .fldDummy20 = Me.fldDummy20
            End With
          Return lvTBlobClone
        End Function

#End Region

#Region " Serialize "

        Public Overridable Overloads Function Serialize() As String
            Dim oSerializer As String = String.Empty
            oSerializer &= Me.fldId.ToString & "|@|"
            oSerializer &= Me.fldParentId.ToString & "|@|"
            ' Concatenating Nothing gives empty text, so a Nothing string comes back from
            ' Deserialize as String.Empty; text containing '|@|' or '|#|' would split into extra
            ' fields on the way back.
            oSerializer &= Me.fldPointerCd & "|@|"
            oSerializer &= Me.fldPointerId.ToString & "|@|"
            oSerializer &= Me.fldSortNr.ToString & "|@|"
            oSerializer &= Me.fldSystemIndicator.ToString & "|@|"
            oSerializer &= Me.fldDummy20 & "|@|"
            ' Each field is followed by '|@|' and the last separator is cut, leaving six
            ' separators for seven fields. Example: 5, 0, 'A', 7, 2, True, '' gives
            ' '5|@|0|@|A|@|7|@|2|@|True|@||@|' before this line and '5|@|0|@|A|@|7|@|2|@|True|@|'
            ' after it, the trailing separator now marking the empty last field.
            oSerializer = oSerializer.Remove(oSerializer.Length - 3)
            Return oSerializer
        End Function

        Public Overridable Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeExt
            ' Split with a string delimiter cuts on the whole three-character sequence. Fewer than
            ' seven pieces makes a later index throw IndexOutOfRangeException, extra pieces are
            ' ignored, and non-numeric text in a numeric slot makes CLng, CInt or CBool throw
            ' InvalidCastException.
            Dim oFields() As String = Split(pString, "|@|")
            Me.fldId = CLng(oFields(0))
            Me.fldParentId = CLng(oFields(1))
            Me.fldPointerCd = oFields(2)
            Me.fldPointerId = CLng(oFields(3))
            Me.fldSortNr = CInt(oFields(4))
            Me.fldSystemIndicator = CBool(oFields(5))
            Me.fldDummy20 = oFields(6)
            ' Updates this instance in place and returns it converted to EXT.TBASTreeExt, which
            ' succeeds only when it is one.
            Return Me
        End Function

#End Region

#Region " Convertors "

        Function FillStruct() As STRUCT.TBASTREEStruct
            ' Copies all seven fields into a new TBASTREEStruct; FillType does the reverse.
            Dim pvStruct = New STRUCT.TBASTREEStruct
            With pvStruct
              .fldId = Me.fldId
              .fldParentId = Me.fldParentId
              .fldPointerCd = Me.fldPointerCd
              .fldPointerId = Me.fldPointerId
              .fldSortNr = Me.fldSortNr
              .fldSystemIndicator = Me.fldSystemIndicator
              .fldDummy20 = Me.fldDummy20
            End With
            Return pvStruct
        End Function

        Sub FillType(ByVal pTBASTREEStruct As STRUCT.TBASTREEStruct)
            With pTBASTREEStruct
              ' Writes through the setters, so loading from a struct notifies for each of the
              ' seven properties.
              Me.fldId = .fldId
              Me.fldParentId = .fldParentId
              Me.fldPointerCd = .fldPointerCd
              Me.fldPointerId = .fldPointerId
              Me.fldSortNr = .fldSortNr
              Me.fldSystemIndicator = .fldSystemIndicator
              Me.fldDummy20 = .fldDummy20
            End With
        End Sub

#End Region

    End Class


    ''' <summary>
    ''' Plain ordered list of EXT.TBASTreeExt items with cloning and a text round trip; as a
    ''' Collection(Of T) it raises no collection-changed events.
    ''' </summary>
    <Serializable()>
    Public Class TBASTREECollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASTreeExt)


        Public Sub New()
            MyBase.New()

        End Sub

#Region " Clone "

        Public Overridable Overloads Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TBASTreeExt)
            ' New list holding the same item objects: editing an item shows through both lists,
            ' while adding or removing items affects only one.
            Dim lvTBlobCollClone As New EXT.TBASTreeCollExt
            For Each lvTBlobItem As EXT.TBASTreeExt In Me
                lvTBlobCollClone.Add(lvTBlobItem)
            Next
            Return lvTBlobCollClone
        End Function

        Public Overridable Overloads Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TBASTreeExt)

            Dim lvTBlobCollClone As New EXT.TBASTreeCollExt
            Dim lvTBlobClone As EXT.TBASTreeExt

            For Each lvTBlobItem As EXT.TBASTreeExt In Me
                lvTBlobClone = New EXT.TBASTreeExt
                ' Each item is copied by its own DeepClone, so the new list shares no item objects
                ' with this one.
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
            For Each oElement As EXT.TBASTreeExt In Me
                ' Items are joined with '|#|', which differs from the '|@|' used inside an item,
                ' so the two levels can be split apart again.
                oSerializeElement = oElement.Serialize
                oSerializer &= oSerializeElement & "|#|"
            Next
            ' Any item adds at least six '|@|' separators plus '|#|', so only an empty collection
            ' skips the trim, and it serializes to String.Empty.
            If oSerializer.Length > 3 Then
                oSerializer = oSerializer.Remove(oSerializer.Length - 3)
            End If
            Return oSerializer
        End Function

        Public Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeCollExt
            ' Null or empty input adds nothing, matching what Serialize gives for an empty
            ' collection.
            If String.IsNullOrEmpty(pString) Then
                Return Me
            End If
            ' Parsed items are appended after any existing ones; the list is not cleared first.
            Dim oDeserializeElement As String() = Split(pString, "|#|")
            Dim oElement As EXT.TBASTreeExt
            For Each oItem As String In oDeserializeElement
                oElement = New EXT.TBASTreeExt
                oElement.Deserialize(oItem)
                MyBase.Add(oElement)
            Next
            Return Me
        End Function

#End Region

    End Class

#Region "Workable collection (supports INotifyCollectionChanged interface"

    ''' <summary>
    ''' Same behaviour as TBASTREECollBase but built on ObservableCollection, so each Add raises
    ''' CollectionChanged and a Deserialize of n items raises n such events on this list.
    ''' </summary>
    <Serializable()>
    Public Class TBASTREECollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeExt)

        Public Sub New()
            MyBase.New()
        End Sub

#Region " Clone "

        Public Overridable Overloads Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeExt)
            ' Shares the item objects with this list; only list membership is independent.
            Dim lvTBlobCollClone As New EXT.TBASTreeCollObsExt
            For Each lvTBlobItem As EXT.TBASTreeExt In Me
                lvTBlobCollClone.Add(lvTBlobItem)
            Next
            Return lvTBlobCollClone
        End Function

        Public Overridable Overloads Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TBASTreeExt)
            Dim lvTBlobCollClone As New EXT.TBASTreeCollObsExt
            Dim lvTBlobClone As EXT.TBASTreeExt
            For Each lvTBlobItem As EXT.TBASTreeExt In Me
                lvTBlobClone = New EXT.TBASTreeExt
                ' Each copy comes from the item's own DeepClone, so no item object is shared.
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
            For Each oElement As EXT.TBASTreeExt In Me
                oSerializeElement = oElement.Serialize
                oSerializer &= oSerializeElement & "|#|"
            Next
            ' Skips the trim only for an empty list, which returns String.Empty.
            If oSerializer.Length > 3 Then
                oSerializer = oSerializer.Remove(oSerializer.Length - 3)
            End If
            Return oSerializer
        End Function

        Public Overloads Function Deserialize(ByVal pString As String) As EXT.TBASTreeCollObsExt
            If String.IsNullOrEmpty(pString) Then
                Return Me
            End If
            ' Appends to the current items without clearing them, one CollectionChanged event per
            ' item.
            Dim oDeserializeElement As String() = Split(pString, "|#|")
            Dim oElement As EXT.TBASTreeExt
            For Each oItem As String In oDeserializeElement
                oElement = New EXT.TBASTreeExt
                oElement.Deserialize(oItem)
                MyBase.Add(oElement)
            Next
            Return Me
        End Function

#End Region

    End Class

#End Region
End Namespace
