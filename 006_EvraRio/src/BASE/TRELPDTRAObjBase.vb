' Holds one TRELPDTRA record of four text fields, plus a plain list and an observable list of such
' records, each with copy, text and structure-transfer methods. Each field setter stores the value
' and passes the property name to the base's NotifyPropertyChanged. A record becomes text by
' joining its fields with "|@|", and both lists join record texts with "|#|". The two separators
' therefore nest, and Deserialize undoes Serialize at each level. FillStruct and FillType copy to
' and from a TRELPDTRAStruct, while the Thrift variants do the same through late-bound Object
' members.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports EvraRio.EXT
Imports EvraRio.STRUCT


Namespace BASE
    <Serializable()> Public Class TRELPDTRABase
        Inherits GLBTypeBase

        '****** Definição de campos ******

        '** Definição (privada) de campo: Group
        Private pvGroup As String

        '** Definição (pública) de campo: Group
        Public Overridable Property fldGroup As String
            Get
                Return Me.pvGroup
            End Get
            Set(ByVal value As String)
                Me.pvGroup = value
                ' The name passed must be the property's own name, as it is what identifies the
                ' changed property to the base's NotifyPropertyChanged; every setter below follows
                ' the same pattern.
                MyBase.NotifyPropertyChanged("fldGroup")
            End Set
        End Property

        '** Definição (privada) de campo: Code
        Private pvCode As String

        '** Definição (pública) de campo: Code
        Public Overridable Property fldCode As String
            Get
                Return Me.pvCode
            End Get
            Set(ByVal value As String)
                Me.pvCode = value
                MyBase.NotifyPropertyChanged("fldCode")
            End Set
        End Property

        '** Definição (privada) de campo: Description
        Private pvDescription As String

        '** Definição (pública) de campo: Description
        Public Overridable Property fldDescription As String
            Get
                Return Me.pvDescription
            End Get
            Set(ByVal value As String)
                Me.pvDescription = value
                MyBase.NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        '** Definição (privada) de campo: Dummy20
        Private pvDummy20 As String

        '** Definição (pública) de campo: Dummy20
        Public Overridable Property fldDummy20 As String
            Get
                Return Me.pvDummy20
            End Get
            Set(ByVal value As String)
                Me.pvDummy20 = value
                MyBase.NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        '****** Clear ******
        Public Overrides Sub Clear()
            ' Empty strings rather than Nothing.
            fldGroup = String.Empty
            ' Assigning through the properties rather than the private fields raises one change
            ' notice for each of the four fields.
            fldCode = String.Empty
            fldDescription = String.Empty
            fldDummy20 = String.Empty

        End Sub

        '****** ShallowClone ******
        Public Overridable Function ShallowClone() As TRELPdtraExt
            ' MemberwiseClone copies the field references, and the cast succeeds only when this
            ' instance is a TRELPdtraExt or derives from it; otherwise it throws
            ' InvalidCastException.
            Return DirectCast(MyBase.MemberwiseClone(), TRELPdtraExt)
        End Function

        '****** DeepClone ******
        Public Overridable Function DeepClone() As TRELPdtraExt
            'Cria uma nova instância e preenche-a com os valores desta instância
            Dim wTRELPdtra = New TRELPdtraExt With {
                    .fldGroup = Me.fldGroup,
                    .fldCode = Me.fldCode,
                    .fldDescription = Me.fldDescription,
                    .fldDummy20 = Me.fldDummy20
                    }
            ' Strings are immutable, so sharing the field values gives a copy whose later edits
            ' never reach the original.
            Return wTRELPdtra
        End Function

        '****** Serialize ******
        Public Overridable Function Serialize() As String
            Dim wRecordSeparator As String = "|@|"
            Dim wString As String = String.Empty

            ' No field may contain "|@|" or "|#|", or the text will not split back into the same
            ' four fields. A field that is Nothing is written as empty.
            wString += Me.fldGroup & wRecordSeparator
            wString += Me.fldCode & wRecordSeparator
            wString += Me.fldDescription & wRecordSeparator
            wString += Me.fldDummy20 & wRecordSeparator


            ' Cuts the final "|@|". For Group "G", Code "C", Description "D" and an empty Dummy20,
            ' "G|@|C|@|D|@||@|" becomes "G|@|C|@|D|@|", which still splits into four parts, the
            ' last one empty.
            wString = wString.Remove(wString.Length - 3)

            Return wString
        End Function

        '****** Deserialize ******
        Public Overridable Function Deserialize(ByVal pString As String) As TRELPdtraExt
            Dim wRecordSeparator As String = "|@|"
            Dim wFields() As String
            ' Split gives one part more than the number of separators, so three "|@|" give the
            ' four parts read below. Text with fewer than three separators makes a later index
            ' throw IndexOutOfRangeException, and any parts past the fourth are ignored.
            wFields = Split(pString, wRecordSeparator)

            Me.fldGroup = wFields(0)
            Me.fldCode = wFields(1)
            Me.fldDescription = wFields(2)
            Me.fldDummy20 = wFields(3)

            Return Me
        End Function

        '****** FillStruct ******
        Public Function FillStruct() As TRELPDTRAStruct
            ' The struct receives the same string values field by field, and a field that is
            ' Nothing stays Nothing in the struct.
            Dim wTRELPDTRA = New TRELPDTRAStruct With {
                .fldGroup = Me.fldGroup,
                .fldCode = Me.fldCode,
                .fldDescription = Me.fldDescription,
                .fldDummy20 = Me.fldDummy20
            }
            Return wTRELPDTRA
        End Function

        '****** FillType ******
        Public Sub FillType(ByVal pTRELPDTRAStruct As TRELPDTRAStruct)
            Me.fldGroup = pTRELPDTRAStruct.fldGroup
            Me.fldCode = pTRELPDTRAStruct.fldCode
            Me.fldDescription = pTRELPDTRAStruct.fldDescription
            Me.fldDummy20 = pTRELPDTRAStruct.fldDummy20
        End Sub

        '****** FillStructThrift ******
        Public Sub FillStructThrift(ByRef pTRELPDTRAStruct As Object)
            ' Members are found by name at run time, so the passed object must expose settable
            ' fldGroup, fldCode, fldDescription and fldDummy20, or a MissingMemberException is
            ' thrown.
            pTRELPDTRAStruct.fldGroup = Me.fldGroup
            pTRELPDTRAStruct.fldCode = Me.fldCode
            pTRELPDTRAStruct.fldDescription = Me.fldDescription
            pTRELPDTRAStruct.fldDummy20 = Me.fldDummy20
        End Sub

        '****** FillTypeThrift ******
        Public Sub FillTypeThrift(ByVal pTRELPDTRAStruct As Object)
            ' Reads the same four names late-bound, and each value goes through this record's
            ' setters, so it raises change notices like any other assignment.
            Me.fldGroup = pTRELPDTRAStruct.fldGroup
            Me.fldCode = pTRELPDTRAStruct.fldCode
            Me.fldDescription = pTRELPDTRAStruct.fldDescription
            Me.fldDummy20 = pTRELPDTRAStruct.fldDummy20
        End Sub


    End Class

    ''' <summary>
    ''' Plain list of TRELPdtraExt records that, unlike the observable list below, raises no change
    ''' events when items are added or removed.
    ''' </summary>
    <Serializable()> Public Class TRELPDTRACollBase
        Inherits Collection(Of TRELPdtraExt)

        '****** ShallowClone ******
        Public Overridable Function ShallowClone() As Collection(Of TRELPdtraExt)
            ' The copy is a new list holding the original's items, so adding or removing items in
            ' one does not show in the other.
            Dim wCollection = New TRELPdtraCollExt
            For Each wTRELPdtra As TRELPdtraExt In Me
                wCollection.Add(wTRELPdtra)
            Next
            Return wCollection
        End Function

        '****** DeepClone ******
        Public Overridable Function DeepClone() As Collection(Of TRELPdtraExt)
            Dim wCollection = New TRELPdtraCollExt
            For Each wTRELPdtra In Me
                Dim wNew = New TRELPdtraExt
                ' Each item in the new list is the record's own DeepClone, a separate record with
                ' the same four field values, so edits to one list's items do not show in the
                ' other.
                wNew = wTRELPdtra.DeepClone()
                wCollection.Add(wNew)
            Next

            Return wCollection
        End Function

        '****** Serialize ******
        Public Function Serialize() As String
            Dim wRecordSeparator As String = "|#|"
            Dim wString As String = String.Empty
            Dim wStringTotal As String = String.Empty
            For Each wTRELPdtra In Me
                wString = wTRELPdtra.Serialize()
                wStringTotal += wString & wRecordSeparator
            Next
            ' An empty list leaves the result empty, so nothing is cut; otherwise the trailing
            ' "|#|" goes, turning "r1|#|r2|#|" into "r1|#|r2".
            If (wStringTotal.Length > 3) Then
                wStringTotal = wStringTotal.Remove(wStringTotal.Length - 3)
            End If
            Return wStringTotal
        End Function

        '****** Deserialize ******
        Public Function Deserialize(ByVal pString As String) As TRELPdtraCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim wRecordSeparator As String = "|#|"
            Dim wRecords() As String
            wRecords = Split(pString, wRecordSeparator)

            Dim wColl As TRELPdtraExt
            ' Records are appended to the existing items without clearing them first. Empty input
            ' returned above, before the split.
            For Each wString As String In wRecords
                wColl = New TRELPdtraExt()
                wColl.Deserialize(wString)
                MyBase.Add(wColl)
            Next

            ' Returning Me as TRELPdtraCollExt works only when this instance is that type, since
            ' the conversion from the base type happens at run time.
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' Same copy and text behavior as TRELPDTRACollBase, but as an ObservableCollection, so bound
    ''' views are told of each item added.
    ''' </summary>
    <Serializable()> Public Class TRELPDTRACollObsBase
        Inherits ObservableCollection(Of TRELPdtraExt)

        '****** ShallowClone ******
        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELPdtraExt)
            ' The copy is a new list holding the original's items.
            Dim wColl = New TRELPdtraCollObsExt
            For Each wTRELPdtra As TRELPdtraExt In Me
                wColl.Add(wTRELPdtra)
            Next
            Return wColl
        End Function

        '****** DeepClone ******
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELPdtraExt)
            Dim wColl = New TRELPdtraCollObsExt
            For Each wTRELPdtra In Me
                Dim wNew = New TRELPdtraExt
                wNew = wTRELPdtra.DeepClone()
                wColl.Add(wNew)
            Next

            Return wColl
        End Function

        '****** Serialize ******
        Public Function Serialize() As String
            Dim wRecordSeparator As String = "|#|"
            Dim wString As String = String.Empty
            Dim wStringTotal As String = String.Empty
            For Each wTRELPdtra In Me
                wString = wTRELPdtra.Serialize()
                wStringTotal += wString & wRecordSeparator
            Next
            If (wStringTotal.Length > 3) Then
                wStringTotal = wStringTotal.Remove(wStringTotal.Length - 3)
            End If
            Return wStringTotal
        End Function

        '****** Deserialize ******
        Public Function Deserialize(ByVal pString As String) As TRELPdtraCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim wRecordSeparator As String = "|#|"
            Dim wRecords() As String
            wRecords = Split(pString, wRecordSeparator)

            Dim wColl As TRELPdtraExt
            For Each wString As String In wRecords
                wColl = New TRELPdtraExt()
                wColl.Deserialize(wString)
                ' Each Add raises CollectionChanged once, so loading n records gives n notices
                ' rather than a single reset.
                MyBase.Add(wColl)
            Next

            Return Me
        End Function


    End Class

End Namespace
