' Stand-in for the Btrieve (Pervasive) record manager and its LyBTRCOM wrapper, which can't be had here.
' One .lxd file holds the records of one table; each key Idx<n> of a table's Keys buffer is an ordered,
' unique index over the fields its segments sgmNN_<Name> name (fld<Name>). Statuses as Btrieve gives them:
' 0 ok, 3 file not open, 4 key not found, 5 duplicate key, 8 invalid positioning, 9 end of file, 12 file not found.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Namespace LyBTRCOM

    Public MustInherit Class BtrTable

        Public Enum OpenModes As Short
            GLBNormal = 0
        End Enum

        ' Records of each opened file, shared by every table object opened on it.
        Private Shared ReadOnly pvFiles As New Dictionary(Of String, List(Of Dictionary(Of String, Object)))
        Private pvRecords As List(Of Dictionary(Of String, Object))
        Private pvFileName As String
        Private pvCurrent As Dictionary(Of String, Object)

        ''' <summary>Full path of the .lxd file; the table's constructor sets its file name.</summary>
        Public Property DataPath As String

        ''' <summary>
        ''' pOpenMode and pClientId are ignored here, unlike Btrieve, which applies the open mode
        ''' (such as read-only or exclusive) and keeps transactions per client ID.
        ''' </summary>
        Public Function btrOpen(ByVal pOpenMode As OpenModes, ByVal pClientId As Byte()) As Short
            pvFileName = Path.GetFullPath(DataPath)
            pvCurrent = Nothing
            SyncLock pvFiles
                If Not pvFiles.TryGetValue(pvFileName, pvRecords) Then
                    If Not File.Exists(pvFileName) Then Return 12
                    pvRecords = New List(Of Dictionary(Of String, Object))
                    ' A zero-length file opens here as an empty table, whereas Btrieve rejects a
                    ' file without its own header as not a Btrieve file.
                    If New FileInfo(pvFileName).Length > 0 Then
                        Using lStream As FileStream = File.OpenRead(pvFileName)
                            ' A non-empty file is read with BinaryFormatter, so only files that
                            ' this class saved will open; a real Btrieve data file fails to
                            ' deserialize.
                            pvRecords = CType(New BinaryFormatter().Deserialize(lStream), List(Of Dictionary(Of String, Object)))
                        End Using
                    End If
                    pvFiles.Add(pvFileName, pvRecords)
                End If
            End SyncLock
            Return 0
        End Function

        Public Function btrGetEqual(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            Return Seek(pKey, Function(c) c = 0, 4)
        End Function

        Public Function btrGetGreaterThanOrEqual(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            Return Seek(pKey, Function(c) c >= 0, 9)
        End Function

        Public Function btrGetFirst(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            Return Seek(pKey, Function(c) True, 9)
        End Function

        Public Function btrGetLast(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            If pvRecords Is Nothing Then Return 3
            Dim lOrdered = Ordered(pKey)
            If lOrdered.Count = 0 Then Return 9
            Return Position(pKey, lOrdered(lOrdered.Count - 1))
        End Function

        Public Function btrGetNext(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            Return Move(pKey, 1)
        End Function

        Public Function btrGetPrevious(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            Return Move(pKey, -1)
        End Function

        Public Function btrInsert(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            If pvRecords Is Nothing Then Return 3
            Dim lRecord = RecordFromFields()
            SyncLock pvRecords
                If IsDuplicate(lRecord, Nothing) Then Return 5
                pvRecords.Add(lRecord)
                Save()
            End SyncLock
            Return Position(pKey, lRecord)
        End Function

        Public Function btrUpdate(ByVal pKey As Integer, ByVal pClientId As Byte()) As Short
            If pvRecords Is Nothing Then Return 3
            If pvCurrent Is Nothing Then Return 8
            Dim lRecord = RecordFromFields()
            SyncLock pvRecords
                If IsDuplicate(lRecord, pvCurrent) Then Return 5
                pvCurrent.Clear()
                For Each lField In lRecord
                    pvCurrent.Add(lField.Key, lField.Value)
                Next
                Save()
            End SyncLock
            Return Position(pKey, pvCurrent)
        End Function

#Region "Record manager"

        Private Function Seek(ByVal pKey As Integer, ByVal pMatch As Func(Of Integer, Boolean), ByVal pMissStatus As Short) As Short
            If pvRecords Is Nothing Then Return 3
            Dim lWanted As Object() = KeyFromBuffer(pKey)
            For Each lRecord In Ordered(pKey)
                If pMatch(CompareKeys(KeyOf(pKey, lRecord), lWanted)) Then Return Position(pKey, lRecord)
            Next
            Return pMissStatus
        End Function

        Private Function Move(ByVal pKey As Integer, ByVal pStep As Integer) As Short
            If pvRecords Is Nothing Then Return 3
            If pvCurrent Is Nothing Then Return 8
            Dim lOrdered = Ordered(pKey)
            Dim lIndex As Integer = lOrdered.IndexOf(pvCurrent) + pStep
            If lIndex < 0 OrElse lIndex >= lOrdered.Count Then Return 9
            Return Position(pKey, lOrdered(lIndex))
        End Function

        ' Makes the record current, copies it onto the table's fields and its key onto the key buffer.
        Private Function Position(ByVal pKey As Integer, ByVal pRecord As Dictionary(Of String, Object)) As Short
            pvCurrent = pRecord
            For Each lField In RecordFields()
                If pRecord.ContainsKey(lField.Name) Then lField.SetValue(Me, pRecord(lField.Name))
            Next
            Dim lBuffer As Object = KeyBuffer(pKey)
            For Each lSegment In Segments(lBuffer)
                lSegment.SetValue(lBuffer, pRecord(SegmentField(lSegment)))
            Next
            Return 0
        End Function

        Private Function Ordered(ByVal pKey As Integer) As List(Of Dictionary(Of String, Object))
            SyncLock pvRecords
                Return pvRecords.OrderBy(Function(r) KeyOf(pKey, r), Comparer(Of Object()).Create(AddressOf CompareKeys)).ToList
            End SyncLock
        End Function

        Private Function IsDuplicate(ByVal pRecord As Dictionary(Of String, Object), ByVal pExcept As Dictionary(Of String, Object)) As Boolean
            For Each lKey In KeyNumbers()
                Dim lValue As Object() = KeyOf(lKey, pRecord)
                If pvRecords.Any(Function(r) r IsNot pExcept AndAlso CompareKeys(KeyOf(lKey, r), lValue) = 0) Then Return True
            Next
            Return False
        End Function

        Private Sub Save()
            ' Each insert or update rewrites the whole file in BinaryFormatter form rather than in
            ' Btrieve's paged file format.
            Using lStream As FileStream = File.Create(pvFileName)
                Call New BinaryFormatter().Serialize(lStream, pvRecords)
            End Using
        End Sub

        Private Function RecordFields() As IEnumerable(Of FieldInfo)
            Return Me.GetType.GetFields.Where(Function(f) f.Name.StartsWith("fld"))
        End Function

        Private Function RecordFromFields() As Dictionary(Of String, Object)
            Dim lRecord As New Dictionary(Of String, Object)
            For Each lField In RecordFields()
                Dim lValue As Object = lField.GetValue(Me)
                If lValue Is Nothing AndAlso lField.FieldType Is GetType(String) Then lValue = String.Empty
                lRecord.Add(lField.Name, lValue)
            Next
            Return lRecord
        End Function

        Private ReadOnly Property Keys As Object
            Get
                Return Me.GetType.GetField("Keys").GetValue(Me)
            End Get
        End Property

        Private Function KeyNumbers() As IEnumerable(Of Integer)
            Return Keys.GetType.GetFields.Select(Function(f) CInt(f.Name.Substring(3)))
        End Function

        Private Function KeyBuffer(ByVal pKey As Integer) As Object
            Return Keys.GetType.GetField("Idx" & pKey).GetValue(Keys)
        End Function

        Private Shared Function Segments(ByVal pBuffer As Object) As IEnumerable(Of FieldInfo)
            Return pBuffer.GetType.GetFields.OrderBy(Function(f) f.Name, StringComparer.Ordinal)
        End Function

        Private Shared Function SegmentField(ByVal pSegment As FieldInfo) As String
            Return "fld" & pSegment.Name.Substring(pSegment.Name.IndexOf("_"c) + 1)
        End Function

        Private Function KeyFromBuffer(ByVal pKey As Integer) As Object()
            Dim lBuffer As Object = KeyBuffer(pKey)
            Return Segments(lBuffer).Select(Function(s) s.GetValue(lBuffer)).ToArray
        End Function

        Private Function KeyOf(ByVal pKey As Integer, ByVal pRecord As Dictionary(Of String, Object)) As Object()
            Return Segments(KeyBuffer(pKey)).Select(Function(s) pRecord(SegmentField(s))).ToArray
        End Function

        Private Shared Function CompareKeys(ByVal pLeft As Object(), ByVal pRight As Object()) As Integer
            For lIndex As Integer = 0 To pLeft.Length - 1
                Dim lLeft As Object = pLeft(lIndex), lRight As Object = pRight(lIndex)
                Dim lResult As Integer
                If TypeOf lLeft Is String OrElse TypeOf lRight Is String Then
                    ' String segments compare ordinally and every key ascends, unlike Btrieve,
                    ' where a key segment can be case-insensitive or descending.
                    lResult = String.CompareOrdinal(If(CStr(lLeft), ""), If(CStr(lRight), ""))
                Else
                    lResult = Comparer(Of Object).Default.Compare(lLeft, lRight)
                End If
                If lResult <> 0 Then Return lResult
            Next
            Return 0
        End Function

#End Region

    End Class

End Namespace
