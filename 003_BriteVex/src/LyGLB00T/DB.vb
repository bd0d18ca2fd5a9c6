Imports System.Reflection
Imports LyGLB00T.Scopes
Imports Npgsql

Namespace Global.LyGLB00T.Utils

''' <summary>
''' The record side of the data layer: one record of one table (PostgreSQL, through Npgsql), kept in
''' the properties of its owner that the column names N name, the key column first. A read-only
''' property is filled through its field "_" + name.
''' </summary>
Public Class CLASS_DB_MAIN

    Private ReadOnly mOwner As Object
    Public ReadOnly Property TABLE_NAME As String
    Public ReadOnly Property N As String()

    Public Sub New(pOwner As Object)
        mOwner = pOwner
    End Sub

    ''' <summary>Binds the owner to its table; an owner without ID is a new record and gets its defaults.</summary>
    Public Sub Init(pID As Integer?, pTABLE_NAME As String, pN As String())
        _TABLE_NAME = pTABLE_NAME
        _N = pN
        If pID Is Nothing AndAlso TypeOf mOwner Is A_ADO Then DirectCast(mOwner, A_ADO).SET_DEFAULT_VALUES()
    End Sub

    ''' <summary>Reads the record with key pID into the owner; False when there is none.</summary>
    Public Function LOAD(pID As Integer) As Boolean
        Using lCon = OPEN(), lCmd = COMMAND(lCon, "SELECT " & String.Join(", ", N) & " FROM " & TABLE_NAME & " WHERE " & N(0) & " = @p0", pID),
              lRd = lCmd.ExecuteReader()
            If Not lRd.Read() Then Return False
            For i = 0 To N.Length - 1
                SET_VALUE(N(i), lRd.GetValue(i))
            Next
        End Using
        Return True
    End Function

    ''' <summary>Inserts (no key yet) or updates the record, once the owner's BEFORE_SAVE lets it.</summary>
    Public Function SAVE() As Boolean
        Dim lDo = TryCast(mOwner, I_B_DO)
        If lDo IsNot Nothing AndAlso Not lDo.BEFORE_SAVE() Then Return False

        Dim lCols = N.Skip(1).ToArray()
        Dim lValues = lCols.Select(Function(c) GET_VALUE(c)).ToList()
        Dim lSql As String
        If GET_VALUE(N(0)) Is Nothing Then
            lSql = "INSERT INTO " & TABLE_NAME & " (" & String.Join(", ", lCols) & ") VALUES (" &
                   String.Join(", ", lCols.Select(Function(c, i) "@p" & i)) & ")"
        Else
            lSql = "UPDATE " & TABLE_NAME & " SET " & String.Join(", ", lCols.Select(Function(c, i) c & " = @p" & i)) &
                   " WHERE " & N(0) & " = @p" & lCols.Length
            lValues.Add(GET_VALUE(N(0)))
        End If
        Using lCon = OPEN(), lCmd = COMMAND(lCon, lSql & " RETURNING " & N(0), lValues.ToArray())
            Dim lKey = lCmd.ExecuteScalar()
            If lKey Is Nothing Then Return False
            SET_VALUE(N(0), lKey)
        End Using
        Return True
    End Function

    Private Function GET_VALUE(pName As String) As Object
        Return PROP(pName).GetValue(mOwner)
    End Function

    Private Sub SET_VALUE(pName As String, pValue As Object)
        Dim lProp = PROP(pName)
        Dim lType = If(Nullable.GetUnderlyingType(lProp.PropertyType), lProp.PropertyType)
        Dim lValue = If(pValue Is DBNull.Value, Nothing, Convert.ChangeType(pValue, lType))
        If lProp.CanWrite Then
            lProp.SetValue(mOwner, lValue)
        Else
            lProp.DeclaringType.GetField("_" & lProp.Name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(mOwner, lValue)
        End If
    End Sub

    Private Function PROP(pName As String) As PropertyInfo
        Return mOwner.GetType().GetProperty(pName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
    End Function

    Friend Shared Function OPEN() As NpgsqlConnection
        Dim lCon As New NpgsqlConnection(CLASS_SESSION.CURRENT_SESSION.CONNECTION_STRING)
        lCon.Open()
        Return lCon
    End Function

    ''' <summary>A command whose values are the parameters @p0, @p1, ... in order.</summary>
    Friend Shared Function COMMAND(pCon As NpgsqlConnection, pSql As String, ParamArray pValues() As Object) As NpgsqlCommand
        Dim lCmd As New NpgsqlCommand(pSql, pCon)
        For i = 0 To pValues.Length - 1
            lCmd.Parameters.AddWithValue("p" & i, If(pValues(i), DBNull.Value))
        Next
        Return lCmd
    End Function

End Class

''' <summary>
''' The query side of the data layer, on the table of a CLASS_DB_MAIN: a filter (a named one, or a
''' column equal to a value) and the keys it selects.
''' </summary>
Public Class CLASS_DB

    Private ReadOnly mMain As CLASS_DB_MAIN
    Private ReadOnly mFilters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private mWhere As String = "TRUE"
    Private mValues As Object() = {}

    Public Sub New(pMain As CLASS_DB_MAIN)
        mMain = pMain
    End Sub

    ''' <summary>Names a filter: a WHERE clause taking its values as @p0, @p1, ...</summary>
    Public Sub ADD_FILTER(pName As String, pWhere As String)
        mFilters(pName) = pWhere
    End Sub

    Public Sub SET_FILTER(pName As String, ParamArray pValues() As Object)
        If Not mFilters.TryGetValue(pName, mWhere) Then
            If Not mMain.N.Contains(pName, StringComparer.OrdinalIgnoreCase) Then Throw New ArgumentException("No filter " & pName & " on " & mMain.TABLE_NAME)
            mWhere = pName & " = @p0"
        End If
        mValues = pValues
    End Sub

    Public Function SELECT_KEYS() As List(Of Integer)
        Dim lKeys As New List(Of Integer)
        Using lCon = CLASS_DB_MAIN.OPEN(), lCmd = CLASS_DB_MAIN.COMMAND(lCon, SELECT_SQL(), mValues), lRd = lCmd.ExecuteReader()
            While lRd.Read()
                lKeys.Add(lRd.GetInt32(0))
            End While
        End Using
        Return lKeys
    End Function

    ''' <summary>The first key the filter selects, or Nothing.</summary>
    Public Function SELECT_SINGLE_KEY() As Integer?
        Using lCon = CLASS_DB_MAIN.OPEN(), lCmd = CLASS_DB_MAIN.COMMAND(lCon, SELECT_SQL() & " LIMIT 1", mValues)
            Dim lKey = lCmd.ExecuteScalar()
            Return If(lKey Is Nothing, CType(Nothing, Integer?), CInt(lKey))
        End Using
    End Function

    Private Function SELECT_SQL() As String
        Return "SELECT " & mMain.N(0) & " FROM " & mMain.TABLE_NAME & " WHERE " & mWhere & " ORDER BY " & mMain.N(0)
    End Function

End Class

End Namespace
