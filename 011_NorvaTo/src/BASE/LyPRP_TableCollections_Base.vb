' Defines base types for two kinds of property-table record and their lists: a plain and an
' observable collection of group items, a record with five text fields, and a record with eleven
' fields (numbers, a Guid, texts and two byte arrays), each with its own plain and observable
' collection where shown. Every record setter stores its value and raises a change notice, and
' each record can be copied shallowly or deeply, moved to and from a struct, and turned into text.
' Records write their fields in a fixed order joined by "|@|", and collections join the item texts
' with "|#|". Deserialize on a collection splits on "|#|" and hands each part to a new item's
' Deserialize, which splits on "|@|" and reads the parts back by position. Deserialize and the
' clone methods cast or build the matching Ext subclass, so these bases only work when the runtime
' object is that Ext type.
Option Explicit On
Option Infer Off

Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE

    '*********************************************************************
    ' Diese Klasse repräsentiert eine Collection vom Typ LyPRP_TPRPPRPGR.
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPGRCollBase
        Inherits Collection(Of NorvaTo.EXT.TPRPPrpgrExt)


        '*********************************************************************
        ' Flache Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As Collection(Of NorvaTo.EXT.TPRPPrpgrExt)
            ' Items are added by reference, so the copy holds the very same item objects: editing
            ' an item through either list shows in both, while adding or removing entries in one
            ' list leaves the other unchanged. The result is built as the Ext collection and
            ' returned typed as its base Collection.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpgrCollExt
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wResultCollection.Add(wItem)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Tiefe Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As Collection(Of NorvaTo.EXT.TPRPPrpgrExt)
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpgrCollExt
            Dim wTmpObj As NorvaTo.EXT.TPRPPrpgrExt
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wTmpObj = New NorvaTo.EXT.TPRPPrpgrExt
                ' Each entry comes from the item's own DeepClone, so how deep a single item is
                ' copied is decided there; the new list holds none of this list's item objects.
                wTmpObj = wItem.DeepClone
                wResultCollection.Add(wTmpObj)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Collection serialisieren.
        ' Format je Item:
        ' [Item1]|@|[Item2]|@|[Item3]
        ' Mehrere Datensätze werden durch |#| getrennt.
        '*********************************************************************
        Public Function Serialize() As String
            ' Each item's text is followed by "|#|", and the trailing separator is cut afterwards.
            ' Example: two items writing "a|@|b" and "c|@|d" give "a|@|b|#|c|@|d|#|", which is
            ' trimmed to "a|@|b|#|c|@|d".
            Dim wResult As String = String.Empty
            Dim wTmp As String = String.Empty
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wTmp = wItem.Serialize
                wResult &= wTmp & "|#|"
            Next
            ' The length check leaves an empty collection as empty text, because Remove with a
            ' negative start index would throw ArgumentOutOfRangeException.
            If wResult.Length > 3 Then wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln.
        '*********************************************************************
        Public Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPrpgrCollExt
            'Splitten der einzelnen Items
            Dim wItemStringArray() As String = Split(pString, "|#|")

            '------Items durchlaufen------
            Dim wItem As NorvaTo.EXT.TPRPPrpgrExt
            Dim wItemString As String
            ' Split gives one part per record, so N "|#|" separators yield N+1 items, each handed
            ' to the item's Deserialize. An empty part, as an empty pString gives, is skipped.
            For Each wItemString In wItemStringArray
                If wItemString = String.Empty Then Continue For
                wItem = New NorvaTo.EXT.TPRPPrpgrExt
                ' The item reads its own "|@|"-separated fields. If that call throws, the
                ' exception leaves this method and the items added before it stay in the
                ' collection.
                wItem.Deserialize(wItemString)
                ' Items are appended after any the collection already holds. Nothing is cleared
                ' first, so deserializing into a filled collection keeps the old entries in front.
                Me.Add(wItem)
            Next

            ' Returns this same instance, not a new one. The cast succeeds only when the runtime
            ' type is TPRPPrpgrCollExt or derives from it; on a bare base instance it throws
            ' InvalidCastException.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPrpgrCollExt)
        End Function

    End Class


    '*********************************************************************
    ' Diese Klasse repräsentiert eine Observable Collection vom Typ LyPRP_TPRPPRPGR.
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPGRCollObsBase
        Inherits ObservableCollection(Of NorvaTo.EXT.TPRPPrpgrExt)


        '*********************************************************************
        ' Flache Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As ObservableCollection(Of NorvaTo.EXT.TPRPPrpgrExt)
            ' Works like the plain collection's ShallowClone: items are shared by reference. Each
            ' Add raises a collection-changed notice on the new list, which has no handlers
            ' attached yet.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpgrCollObsExt
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wResultCollection.Add(wItem)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Tiefe Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As ObservableCollection(Of NorvaTo.EXT.TPRPPrpgrExt)
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpgrCollObsExt
            Dim wTmpObj As NorvaTo.EXT.TPRPPrpgrExt
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wTmpObj = New NorvaTo.EXT.TPRPPrpgrExt
                ' The new observable list holds per-item DeepClone results, so it shares no item
                ' objects with this one.
                wTmpObj = wItem.DeepClone
                wResultCollection.Add(wTmpObj)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Collection serialisieren.
        ' Format je Item:
        ' [Item1]|@|[Item2]|@|[Item3]
        ' Mehrere Datensätze werden durch |#| getrennt.
        '*********************************************************************
        Public Function Serialize() As String
            ' Uses the same text layout as the plain collection's Serialize, so either collection
            ' type can read what the other wrote.
            Dim wResult As String = String.Empty
            Dim wTmp As String = String.Empty
            For Each wItem As NorvaTo.EXT.TPRPPrpgrExt In Me
                wTmp = wItem.Serialize
                wResult &= wTmp & "|#|"
            Next
            ' An empty collection stays empty text; without the check, Remove would be called with
            ' a negative index.
            If wResult.Length > 3 Then wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln.
        '*********************************************************************
        Public Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPrpgrCollObsExt
            'Splitten der einzelnen Items
            Dim wItemStringArray() As String = Split(pString, "|#|")

            '------Items durchlaufen------
            Dim wItem As NorvaTo.EXT.TPRPPrpgrExt
            Dim wItemString As String
            ' Split gives one part per record, so N "|#|" separators yield N+1 items. An empty
            ' part, as an empty pString gives, is skipped.
            For Each wItemString In wItemStringArray
                If wItemString = String.Empty Then Continue For
                wItem = New NorvaTo.EXT.TPRPPrpgrExt
                wItem.Deserialize(wItemString)
                ' Each Add on this observable collection raises one collection-changed notice per
                ' restored item. Items are appended after any existing entries.
                Me.Add(wItem)
            Next

            ' Returns this instance, and the cast throws InvalidCastException unless the runtime
            ' type is TPRPPrpgrCollObsExt or derived.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPrpgrCollObsExt)
        End Function

        '--- Begin Utils - Not generated
        Public Function SearchPropertyValueByPropertyGroupAndPropertyId(ByVal pGroupId As Long, ByVal pPropertyId As Long) As NorvaTo.EXT.TPRPPrpprExt
            ' The default result is a new, empty property object, not Nothing. A caller therefore
            ' cannot detect a miss by testing for Nothing.
            Dim wResult As New NorvaTo.EXT.TPRPPrpprExt

            ' Only the first group whose fldId equals pGroupId is searched. The outer Exit For
            ' ends the search after that group whether or not the property was found there, so a
            ' later group with the same id is never examined.
            For Each Prpgr As NorvaTo.EXT.TPRPPrpgrExt In Me.Items
                If Prpgr.fldId = pGroupId Then
                    ' The first property with a matching fldId is returned as the stored object
                    ' itself, so changes to the result change the group's entry. Example: groups 1
                    ' and 2, with group 2 holding properties 5 and 7. Asking for (2, 7) skips
                    ' group 1, walks 5 then 7 and returns the 7 object. Asking for (3, 7) matches
                    ' no group and returns the empty object.
                    For Each Prppr As NorvaTo.EXT.TPRPPrpprExt In Prpgr.TPRPPrpprCollObs
                        If Prppr.fldId = pPropertyId Then
                            wResult = Prppr
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next

            Return wResult
        End Function
        '--- End Utils - Not generated

    End Class

    '*********************************************************************
    ' Table: PRPPRPIH            Package: 010              Version: 3.0
    ' 
    ' Userdefined Properties (Inheritanzbaum)
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPIHBase
        Inherits GLBTypeBase

        '------Private members for property values------
        Private pvParentPointerTable As String
        ''' <summary>
        ''' These backing fields are written only through the properties below, or copied wholesale
        ''' by MemberwiseClone, so every change made by this class's own methods raises a notice.
        ''' </summary>
        Private pvParentPointerCd As String
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvDummy20 As String

        '*********************************************************************
        ' Member property definitions
        '*********************************************************************
        '------Field DefinitionParentPointerTable------
        Public Overridable Property fldParentPointerTable() As String
            Get
                Return pvParentPointerTable
            End Get
            Set(ByVal Value As String)
                pvParentPointerTable = Value
                ' The notice is raised on every assignment, even when the new value equals the old
                ' one.
                NotifyPropertyChanged("fldParentPointerTable")
            End Set
        End Property

        '------Field DefinitionParentPointerCd------
        Public Overridable Property fldParentPointerCd() As String
            Get
                Return pvParentPointerCd
            End Get
            Set(ByVal Value As String)
                pvParentPointerCd = Value
                NotifyPropertyChanged("fldParentPointerCd")
            End Set
        End Property

        '------Field DefinitionPointerTable------
        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal Value As String)
                pvPointerTable = Value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        '------Field DefinitionPointerCd------
        Public Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal Value As String)
                pvPointerCd = Value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        '------Field DefinitionDummy20------
        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(ByVal Value As String)
                pvDummy20 = Value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        '*********************************************************************
        ' Objekt leeren
        '*********************************************************************
        Public Overrides Sub Clear()
            ' Each field is reset through its property, so clearing raises five change notices.
            ' The fields become empty text, not Nothing.
            fldParentPointerTable = String.Empty
            fldParentPointerCd = String.Empty
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldDummy20 = String.Empty
        End Sub

        '*********************************************************************
        ' Flache Kopie des Objektes erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As NorvaTo.EXT.TPRPPrpihExt
            ' MemberwiseClone copies the field values as they stand and raises no change notices.
            ' The cast succeeds only if the runtime type is TPRPPrpihExt or derived; otherwise it
            ' throws InvalidCastException.
            Return DirectCast(Me.MemberwiseClone(), NorvaTo.EXT.TPRPPrpihExt)
        End Function

        '*********************************************************************
        ' Tiefe Kopie des Objektes erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As NorvaTo.EXT.TPRPPrpihExt
            ' A new Ext object is filled through its setters, so it raises its own notices. All
            ' five fields are immutable strings, so copying their references already gives a fully
            ' independent copy.
            Dim wResultObj As New NorvaTo.EXT.TPRPPrpihExt()

            wResultObj.fldParentPointerTable = fldParentPointerTable
            wResultObj.fldParentPointerCd = fldParentPointerCd
            wResultObj.fldPointerTable = fldPointerTable
            wResultObj.fldPointerCd = fldPointerCd
            wResultObj.fldDummy20 = fldDummy20

            Return wResultObj
        End Function


        '*********************************************************************
        ' Objekt serialisieren.
        ' Format:
        ' [Item1]|@|[Item2]|@|[Item3]
        '*********************************************************************
        Public Overridable Function Serialize() As String
            ' Five fields are written in a fixed order, each followed by "|@|", and the last
            ' separator is removed, leaving exactly four. Example: table "T", code "C" and three
            ' empty fields give "T|@|C|@||@||@|". No field may contain "|@|" or "|#|", or the
            ' parts shift when the text is read back.
            Dim wResult As String = String.Empty
            Dim wTmp As String

            'Item1
            wTmp = String.Empty
            ' A string field that is Nothing is written as empty text.
            wTmp = fldParentPointerTable
            wResult &= wTmp & "|@|"

            'Item2
            wTmp = String.Empty
            wTmp = fldParentPointerCd
            wResult &= wTmp & "|@|"

            'Item3
            wTmp = String.Empty
            wTmp = fldPointerTable
            wResult &= wTmp & "|@|"

            'Item4
            wTmp = String.Empty
            wTmp = fldPointerCd
            wResult &= wTmp & "|@|"

            'Item5
            wTmp = String.Empty
            wTmp = fldDummy20
            wResult &= wTmp & "|@|"

            ' The text always ends with a separator at this point, so removing the last three
            ' characters cannot fail.
            wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln.
        '*********************************************************************
        Public Overridable Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPrpihExt
            'Splitten der einzelnen Attribute
            Dim wItemStringArray() As String = Split(pString, "|@|")
            ' Parts are read by position in the order Serialize writes them. Fewer than five parts
            ' make the indexing throw IndexOutOfRangeException after the earlier fields are
            ' already set, and any parts beyond the fifth are ignored.
            Dim wCounter As Integer = 0

            'Items in Objekt übertragen
            fldParentPointerTable = wItemStringArray(wCounter) : wCounter += 1
            fldParentPointerCd = wItemStringArray(wCounter) : wCounter += 1
            fldPointerTable = wItemStringArray(wCounter) : wCounter += 1
            fldPointerCd = wItemStringArray(wCounter) : wCounter += 1
            fldDummy20 = wItemStringArray(wCounter) : wCounter += 1

            ' Returns this same, now filled instance. The cast throws InvalidCastException unless
            ' the runtime type is TPRPPrpihExt or derived.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPrpihExt)
        End Function


        '*********************************************************************
        ' Struct-Objekt erzeugen und mit den Objektewerten füllen
        '*********************************************************************
        Public Function FillStruct() As NorvaTo.STRUCT.TPRPPRPIHStruct
            ' Copies the five fields one by one into a new struct and leaves this object
            ' unchanged.
            Dim wTPRPPRPIHStruct As New NorvaTo.STRUCT.TPRPPRPIHStruct()

            wTPRPPRPIHStruct.fldParentPointerTable = Me.fldParentPointerTable
            wTPRPPRPIHStruct.fldParentPointerCd = Me.fldParentPointerCd
            wTPRPPRPIHStruct.fldPointerTable = Me.fldPointerTable
            wTPRPPRPIHStruct.fldPointerCd = Me.fldPointerCd
            wTPRPPRPIHStruct.fldDummy20 = Me.fldDummy20

            Return wTPRPPRPIHStruct
        End Function

        '*********************************************************************
        ' Mit Struct-Objekt den Objekt Typen füllen
        '*********************************************************************
        Public Sub FillType(ByVal pTPRPPRPIHStruct As NorvaTo.STRUCT.TPRPPRPIHStruct)
            ' Each assignment goes through a setter, so filling from a struct raises five change
            ' notices, in field order.
            Me.fldParentPointerTable = pTPRPPRPIHStruct.fldParentPointerTable
            Me.fldParentPointerCd = pTPRPPRPIHStruct.fldParentPointerCd
            Me.fldPointerTable = pTPRPPRPIHStruct.fldPointerTable
            Me.fldPointerCd = pTPRPPRPIHStruct.fldPointerCd
            Me.fldDummy20 = pTPRPPRPIHStruct.fldDummy20
        End Sub

    End Class

    '*********************************************************************
    ' Diese Klasse repräsentiert eine Collection vom Typ LyPRP_TPRPPRPIH.
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPIHCollBase
        Inherits Collection(Of NorvaTo.EXT.TPRPPrpihExt)

        '*********************************************************************
        ' Flache Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As Collection(Of NorvaTo.EXT.TPRPPrpihExt)
            ' Items are shared by reference with the new list, as in the group collection's
            ' ShallowClone.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpihCollExt
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wResultCollection.Add(wItem)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Tiefe Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As Collection(Of NorvaTo.EXT.TPRPPrpihExt)
            ' Each entry is copied with TPRPPrpihExt.DeepClone, whose five string fields make the
            ' copies fully independent of the originals.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpihCollExt
            Dim wTmpObj As NorvaTo.EXT.TPRPPrpihExt
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wTmpObj = New NorvaTo.EXT.TPRPPrpihExt
                wTmpObj = wItem.DeepClone
                wResultCollection.Add(wTmpObj)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Collection serialisieren.
        ' Format je Item:
        ' [Item1]|@|[Item2]|@|[Item3]
        ' Mehrere Datensätze werden durch |#| getrennt.
        '*********************************************************************
        Public Function Serialize() As String
            ' The layout is each item's four-separator text joined by "|#|". Example: two items
            ' give "T|@|C|@||@||@||#|U|@|D|@||@||@|".
            Dim wResult As String = String.Empty
            Dim wTmp As String = String.Empty
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wTmp = wItem.Serialize
                wResult &= wTmp & "|#|"
            Next
            ' An empty collection is returned as empty text rather than passed to Remove with a
            ' negative index.
            If wResult.Length > 3 Then wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln.
        '*********************************************************************
        Public Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPrpihCollExt
            'Splitten der einzelnen Items
            Dim wItemStringArray() As String = Split(pString, "|#|")

            '------Items durchlaufen------
            Dim wItem As NorvaTo.EXT.TPRPPrpihExt
            Dim wItemString As String
            For Each wItemString In wItemStringArray
                ' Empty parts are skipped. An empty input therefore yields no items instead of one
                ' item, which would fail while reading its fields.
                If wItemString = String.Empty Then Continue For
                wItem = New NorvaTo.EXT.TPRPPrpihExt
                wItem.Deserialize(wItemString)
                ' Items are appended to whatever the collection already holds.
                Me.Add(wItem)
            Next

            ' Returns this instance; the cast requires the runtime type TPRPPrpihCollExt or
            ' derived.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPrpihCollExt)
        End Function

    End Class


    '*********************************************************************
    ' Diese Klasse repräsentiert eine Observable Collection vom Typ 
    ' LyPRP_TPRPPRPIH.
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPIHCollObsBase
        Inherits ObservableCollection(Of NorvaTo.EXT.TPRPPrpihExt)

        '*********************************************************************
        ' Flache Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As ObservableCollection(Of NorvaTo.EXT.TPRPPrpihExt)
            ' Items are shared by reference. The new observable list raises one collection-changed
            ' notice per Add.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpihCollObsExt
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wResultCollection.Add(wItem)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Tiefe Kopie der Collection erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As ObservableCollection(Of NorvaTo.EXT.TPRPPrpihExt)
            ' Entries are independent copies made by each item's DeepClone.
            Dim wResultCollection As New NorvaTo.EXT.TPRPPrpihCollObsExt
            Dim wTmpObj As NorvaTo.EXT.TPRPPrpihExt
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wTmpObj = New NorvaTo.EXT.TPRPPrpihExt
                wTmpObj = wItem.DeepClone
                wResultCollection.Add(wTmpObj)
            Next
            Return wResultCollection
        End Function


        '*********************************************************************
        ' Collection serialisieren.
        ' Format je Item:
        ' [Item1]|@|[Item2]|@|[Item3]
        ' Mehrere Datensätze werden durch |#| getrennt.
        '*********************************************************************
        Public Function Serialize() As String
            ' Produces the same text as the plain collection's Serialize for the same items.
            Dim wResult As String = String.Empty
            Dim wTmp As String = String.Empty
            For Each wItem As NorvaTo.EXT.TPRPPrpihExt In Me
                wTmp = wItem.Serialize
                wResult &= wTmp & "|#|"
            Next
            If wResult.Length > 3 Then wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln.
        '*********************************************************************
        Public Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPrpihCollObsExt
            'Splitten der einzelnen Items
            Dim wItemStringArray() As String = Split(pString, "|#|")

            '------Items durchlaufen------
            Dim wItem As NorvaTo.EXT.TPRPPrpihExt
            Dim wItemString As String
            ' Empty parts are skipped, and each remaining part must carry at least five
            ' "|@|"-separated fields for the item's Deserialize.
            For Each wItemString In wItemStringArray
                If wItemString = String.Empty Then Continue For
                wItem = New NorvaTo.EXT.TPRPPrpihExt
                wItem.Deserialize(wItemString)
                ' Each Add raises a collection-changed notice on this list, and the items follow
                ' any already present.
                Me.Add(wItem)
            Next

            ' Returns this instance; the cast requires the runtime type TPRPPrpihCollObsExt or
            ' derived.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPrpihCollObsExt)
        End Function

        'Technical Comment:
        'The Collection Object ist als Parameter in Veltalix generellen Methoden der Datenschicht
        'nicht sinnvoll. Anstelle verwendet definitiv für die Datenschicht einen der flachen Structure-Objects.

    End Class

    '*********************************************************************
    ' Table: PRPPRPLN            Package: 010              Version: 3.0
    '*********************************************************************
    <Serializable()> _
    Public Class TPRPPRPLNBase
        Inherits GLBTypeBase

        '------Private members for property values------
        Private pvSource1 As Long
        Private pvSource2 As Long
        Private pvSourceDomainUid As Guid
        Private pvSourcePointerTable As String
        Private pvSourcePointerCd As String
        Private pvSourcePointerId As Long
        Private pvPRPGR_ID As Long
        Private pvPRPPR_ID As Long
        ''' <summary>
        ''' The two byte arrays are the only fields whose contents can change in place, since
        ''' strings are immutable and the Guid is a value type. That is why DeepClone clones them
        ''' and ShallowClone shares them.
        ''' </summary>
        Private pvValue() As Byte
        Private pvLongValue() As Byte
        Private pvDummy_200 As String

        '*********************************************************************
        ' Member property definitions
        '*********************************************************************
        '------Field DefinitionSource1------
        Public Overridable Property fldSource1() As Long
            Get
                Return pvSource1
            End Get
            Set(ByVal Value As Long)
                pvSource1 = Value
                NotifyPropertyChanged("fldSource1")
            End Set
        End Property

        '------Field DefinitionSource2------
        Public Overridable Property fldSource2() As Long
            Get
                Return pvSource2
            End Get
            Set(ByVal Value As Long)
                pvSource2 = Value
                NotifyPropertyChanged("fldSource2")
            End Set
        End Property

        '------Field DefinitionSourceDomainUid------
        Public Overridable Property fldSourceDomainUid() As Guid
            Get
                Return pvSourceDomainUid
            End Get
            Set(ByVal Value As Guid)
                pvSourceDomainUid = Value
                NotifyPropertyChanged("fldSourceDomainUid")
            End Set
        End Property

        '------Field DefinitionSourcePointerTable------
        Public Overridable Property fldSourcePointerTable() As String
            Get
                Return pvSourcePointerTable
            End Get
            Set(ByVal Value As String)
                pvSourcePointerTable = Value
                NotifyPropertyChanged("fldSourcePointerTable")
            End Set
        End Property

        '------Field DefinitionSourcePointerCd------
        Public Overridable Property fldSourcePointerCd() As String
            Get
                Return pvSourcePointerCd
            End Get
            Set(ByVal Value As String)
                pvSourcePointerCd = Value
                NotifyPropertyChanged("fldSourcePointerCd")
            End Set
        End Property

        '------Field DefinitionSourcePointerId------
        Public Overridable Property fldSourcePointerId() As Long
            Get
                Return pvSourcePointerId
            End Get
            Set(ByVal Value As Long)
                pvSourcePointerId = Value
                NotifyPropertyChanged("fldSourcePointerId")
            End Set
        End Property

        '------Field DefinitionPRPGR_ID------
        Public Overridable Property fldPRPGR_ID() As Long
            Get
                Return pvPRPGR_ID
            End Get
            Set(ByVal Value As Long)
                pvPRPGR_ID = Value
                NotifyPropertyChanged("fldPRPGR_ID")
            End Set
        End Property

        '------Field DefinitionPRPPR_ID------
        Public Overridable Property fldPRPPR_ID() As Long
            Get
                Return pvPRPPR_ID
            End Get
            Set(ByVal Value As Long)
                pvPRPPR_ID = Value
                NotifyPropertyChanged("fldPRPPR_ID")
            End Set
        End Property

        '------Field DefinitionValue------
        Public Overridable Property fldValue() As Byte()
            Get
                Return pvValue
            End Get
            Set(ByVal Value As Byte())
                ' The array reference is stored as passed, so later edits to the caller's array
                ' show through this property without raising a notice.
                pvValue = Value
                NotifyPropertyChanged("fldValue")
            End Set
        End Property

        '------Field DefinitionLongValue------
        Public Overridable Property fldLongValue() As Byte()
            Get
                Return pvLongValue
            End Get
            Set(ByVal Value As Byte())
                pvLongValue = Value
                NotifyPropertyChanged("fldLongValue")
            End Set
        End Property

        '------Field DefinitionDummy_200------
        Public Overridable Property fldDummy_200() As String
            Get
                Return pvDummy_200
            End Get
            Set(ByVal Value As String)
                pvDummy_200 = Value
                NotifyPropertyChanged("fldDummy_200")
            End Set
        End Property


        '*********************************************************************
        ' Objekt leeren
        '*********************************************************************
        Public Overrides Sub Clear()
            ' Numbers become 0, the Guid takes its default value, and the strings become empty
            ' text. Both arrays become new zero-length arrays, not Nothing. Eleven change notices
            ' are raised.
            fldSource1 = 0L
            fldSource2 = 0L
            fldSourceDomainUid = Nothing
            fldSourcePointerTable = String.Empty
            fldSourcePointerCd = String.Empty
            fldSourcePointerId = 0L
            fldPRPGR_ID = 0L
            fldPRPPR_ID = 0L
            fldValue = New Byte() {}
            fldLongValue = New Byte() {}
            fldDummy_200 = String.Empty
        End Sub

        '*********************************************************************
        ' Flache Kopie des Objektes erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function ShallowClone() As NorvaTo.EXT.TPRPPRPLNExt
            ' The copy shares both byte arrays with this object, so changing a byte through one
            ' shows in the other. The cast needs the runtime type TPRPPRPLNExt or derived.
            Return DirectCast(Me.MemberwiseClone(), NorvaTo.EXT.TPRPPRPLNExt)
        End Function


        '*********************************************************************
        ' Tiefe Kopie des Objektes erstellen und zurückgeben.
        '*********************************************************************
        Public Overridable Function DeepClone() As NorvaTo.EXT.TPRPPRPLNExt
            Dim wResultObj As New NorvaTo.EXT.TPRPPRPLNExt()

            wResultObj.fldSource1 = fldSource1
            wResultObj.fldSource2 = fldSource2
            wResultObj.fldSourceDomainUid = fldSourceDomainUid
            wResultObj.fldSourcePointerTable = fldSourcePointerTable
            wResultObj.fldSourcePointerCd = fldSourcePointerCd
            wResultObj.fldSourcePointerId = fldSourcePointerId
            wResultObj.fldPRPGR_ID = fldPRPGR_ID
            wResultObj.fldPRPPR_ID = fldPRPPR_ID
            ' Clone gives a new array with the same bytes, so edits to the copy's bytes do not
            ' reach this object; a Nothing array stays Nothing.
            wResultObj.fldValue = If(fldValue Is Nothing, Nothing, DirectCast(fldValue.Clone(), Byte()))
            wResultObj.fldLongValue = If(fldLongValue Is Nothing, Nothing, DirectCast(fldLongValue.Clone(), Byte()))
            wResultObj.fldDummy_200 = fldDummy_200

            Return wResultObj
        End Function


        '*********************************************************************
        ' Objekt serialisieren.
        ' Format:
        ' [Item1]|@|[Item2]|@|[Item3]
        '*********************************************************************
        Public Overridable Function Serialize() As String
            ' No string field may contain "|@|" or "|#|". A string field that is Nothing is
            ' written as empty text.
            Dim wResult As String = String.Empty
            Dim wTmp As String

            'Item1
            wTmp = String.Empty
            ' Numbers are written with Long.ToString and read back with CLng. The Guid is written
            ' with Guid.ToString, which the Guid string constructor in Deserialize parses back.
            wTmp = fldSource1.ToString()
            wResult &= wTmp & "|@|"

            'Item2
            wTmp = String.Empty
            wTmp = fldSource2.ToString()
            wResult &= wTmp & "|@|"

            'Item3
            wTmp = String.Empty
            wTmp = fldSourceDomainUid.ToString()
            wResult &= wTmp & "|@|"

            'Item4
            wTmp = String.Empty
            wTmp = fldSourcePointerTable
            wResult &= wTmp & "|@|"

            'Item5
            wTmp = String.Empty
            wTmp = fldSourcePointerCd
            wResult &= wTmp & "|@|"

            'Item6
            wTmp = String.Empty
            wTmp = fldSourcePointerId.ToString()
            wResult &= wTmp & "|@|"

            'Item7
            wTmp = String.Empty
            wTmp = fldPRPGR_ID.ToString()
            wResult &= wTmp & "|@|"

            'Item8
            wTmp = String.Empty
            wTmp = fldPRPPR_ID.ToString()
            wResult &= wTmp & "|@|"

            'Item9
            wTmp = String.Empty
            ' Each byte array is read as UTF-16 little-endian text, two bytes per character, so
            ' {72,0,105,0} becomes "Hi" and Deserialize's GetBytes turns it back. Because the
            ' bytes become text here, the rule against "|@|" and "|#|" applies to their decoded
            ' form too.
            wTmp = System.Text.Encoding.Unicode.GetString(fldValue)
            wResult &= wTmp & "|@|"

            'Item10
            wTmp = String.Empty
            wTmp = System.Text.Encoding.Unicode.GetString(fldLongValue)
            wResult &= wTmp & "|@|"

            'Item11
            wTmp = String.Empty
            wTmp = fldDummy_200
            wResult &= wTmp & "|@|"

            ' After the trailing separator is cut, eleven parts with ten separators remain,
            ' matching the eleven reads in Deserialize.
            wResult = wResult.Remove(wResult.Length - 3)
            Return wResult
        End Function


        '*********************************************************************
        ' Serialisierten String in Objekt umwandeln. 
        '*********************************************************************
        Public Overridable Function Deserialize(ByVal pString As String) As NorvaTo.EXT.TPRPPRPLNExt
            'Splitten der einzelnen Attribute
            Dim wItemStringArray() As String = Split(pString, "|@|")
            ' Eleven parts are read by position in Serialize's order. Fewer parts throw
            ' IndexOutOfRangeException, text CLng cannot convert throws InvalidCastException, and
            ' a malformed Guid part throws FormatException. In each case the fields assigned
            ' before the failure keep their new values.
            Dim wCounter As Integer = 0

            'Items in Objekt übertragen
            fldSource1 = CLng(wItemStringArray(wCounter)) : wCounter += 1
            fldSource2 = CLng(wItemStringArray(wCounter)) : wCounter += 1
            fldSourceDomainUid = New Guid(wItemStringArray(wCounter)) : wCounter += 1
            fldSourcePointerTable = wItemStringArray(wCounter) : wCounter += 1
            fldSourcePointerCd = wItemStringArray(wCounter) : wCounter += 1
            fldSourcePointerId = CLng(wItemStringArray(wCounter)) : wCounter += 1
            fldPRPGR_ID = CLng(wItemStringArray(wCounter)) : wCounter += 1
            fldPRPPR_ID = CLng(wItemStringArray(wCounter)) : wCounter += 1
            ' GetBytes always returns a new array, two bytes per character. An empty part gives a
            ' zero-length array, never Nothing.
            fldValue = System.Text.Encoding.Unicode.GetBytes(wItemStringArray(wCounter)) : wCounter += 1
            fldLongValue = System.Text.Encoding.Unicode.GetBytes(wItemStringArray(wCounter)) : wCounter += 1
            fldDummy_200 = wItemStringArray(wCounter) : wCounter += 1

            ' Returns this same instance; the cast throws InvalidCastException unless the runtime
            ' type is TPRPPRPLNExt or derived.
            Return DirectCast(CObj(Me), NorvaTo.EXT.TPRPPRPLNExt)
        End Function


        '*********************************************************************
        ' Tupleobjekt erzeugen und mit den Werten des Objektes befüllen
        '*********************************************************************
        Public Function FillStruct() As NorvaTo.STRUCT.TPRPPRPLNStruct
            ' Copies all eleven values into a new struct. The two arrays are assigned directly,
            ' without the Clone step that DeepClone uses.
            Dim wTPRPPRPLNStruct As New NorvaTo.STRUCT.TPRPPRPLNStruct()

            wTPRPPRPLNStruct.fldSource1 = Me.fldSource1
            wTPRPPRPLNStruct.fldSource2 = Me.fldSource2
            wTPRPPRPLNStruct.fldSourceDomainUid = Me.fldSourceDomainUid
            wTPRPPRPLNStruct.fldSourcePointerTable = Me.fldSourcePointerTable
            wTPRPPRPLNStruct.fldSourcePointerCd = Me.fldSourcePointerCd
            wTPRPPRPLNStruct.fldSourcePointerId = Me.fldSourcePointerId
            wTPRPPRPLNStruct.fldPRPGR_ID = Me.fldPRPGR_ID
            wTPRPPRPLNStruct.fldPRPPR_ID = Me.fldPRPPR_ID
            wTPRPPRPLNStruct.fldValue = Me.fldValue
            wTPRPPRPLNStruct.fldLongValue = Me.fldLongValue
            wTPRPPRPLNStruct.fldDummy_200 = Me.fldDummy_200

            Return wTPRPPRPLNStruct
        End Function


        '*********************************************************************
        ' Mit Tupleobjekt das Objekt befüllen
        '*********************************************************************
        Public Sub FillType(ByVal pTPRPPRPLNStruct As NorvaTo.STRUCT.TPRPPRPLNStruct)
            ' Each value passes through a setter, so filling raises eleven change notices. The
            ' arrays are taken from the struct without cloning.
            Me.fldSource1 = pTPRPPRPLNStruct.fldSource1
            Me.fldSource2 = pTPRPPRPLNStruct.fldSource2
            Me.fldSourceDomainUid = pTPRPPRPLNStruct.fldSourceDomainUid
            Me.fldSourcePointerTable = pTPRPPRPLNStruct.fldSourcePointerTable
            Me.fldSourcePointerCd = pTPRPPRPLNStruct.fldSourcePointerCd
            Me.fldSourcePointerId = pTPRPPRPLNStruct.fldSourcePointerId
            Me.fldPRPGR_ID = pTPRPPRPLNStruct.fldPRPGR_ID
            Me.fldPRPPR_ID = pTPRPPRPLNStruct.fldPRPPR_ID
            Me.fldValue = pTPRPPRPLNStruct.fldValue
            Me.fldLongValue = pTPRPPRPLNStruct.fldLongValue
            Me.fldDummy_200 = pTPRPPRPLNStruct.fldDummy_200
        End Sub

        '*********************************************************************
        ' Thrift-Struct-Objekt erzeugen und mit den Objektewerten füllen
        '*********************************************************************
        Public Sub FillStructThrift(ByRef pTPRPPRPLNStruct As Object)
            ' The parameter is typed Object, so each member assignment is late-bound and resolved
            ' by name at run time. A target that lacks one of these members, or cannot take the
            ' value's type, throws at that line, after the earlier members were already set.
            pTPRPPRPLNStruct.fldSource1 = Me.fldSource1
            pTPRPPRPLNStruct.fldSource2 = Me.fldSource2
            pTPRPPRPLNStruct.fldSourceDomainUid = Me.fldSourceDomainUid
            pTPRPPRPLNStruct.fldSourcePointerTable = Me.fldSourcePointerTable
            pTPRPPRPLNStruct.fldSourcePointerCd = Me.fldSourcePointerCd
            pTPRPPRPLNStruct.fldSourcePointerId = Me.fldSourcePointerId
            pTPRPPRPLNStruct.fldPRPGR_ID = Me.fldPRPGR_ID
            pTPRPPRPLNStruct.fldPRPPR_ID = Me.fldPRPPR_ID
            pTPRPPRPLNStruct.fldValue = Me.fldValue
            pTPRPPRPLNStruct.fldLongValue = Me.fldLongValue
            pTPRPPRPLNStruct.fldDummy_200 = Me.fldDummy_200
        End Sub

        '*********************************************************************
        ' Mit Thrift-Tuple-Objekt den Objekt Typen füllen
        '*********************************************************************
        Public Sub FillTypeThrift(ByVal pTPRPPRPLNStruct As Object)
            ' Values are read late-bound by name and converted to each property's type when
            ' assigned, raising eleven change notices. A missing member or an unconvertible value
            ' throws midway and leaves the fields assigned before it changed.
            Me.fldSource1 = pTPRPPRPLNStruct.fldSource1
            Me.fldSource2 = pTPRPPRPLNStruct.fldSource2
            Me.fldSourceDomainUid = pTPRPPRPLNStruct.fldSourceDomainUid
            Me.fldSourcePointerTable = pTPRPPRPLNStruct.fldSourcePointerTable
            Me.fldSourcePointerCd = pTPRPPRPLNStruct.fldSourcePointerCd
            Me.fldSourcePointerId = pTPRPPRPLNStruct.fldSourcePointerId
            Me.fldPRPGR_ID = pTPRPPRPLNStruct.fldPRPGR_ID
            Me.fldPRPPR_ID = pTPRPPRPLNStruct.fldPRPPR_ID
            Me.fldValue = pTPRPPRPLNStruct.fldValue
            Me.fldLongValue = pTPRPPRPLNStruct.fldLongValue
            Me.fldDummy_200 = pTPRPPRPLNStruct.fldDummy_200
        End Sub

    End Class

End Namespace
