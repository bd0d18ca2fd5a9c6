' Keeps the choices made for importing a text file: the chosen file, its delimiter, whether it has
' a header row and how many rows to skip, a table name, a key column, a template name, the column
' values read, and an error flag with its message. The selected file's name is also parsed, and
' the positions of its first two underscores split it into a brand, a supplier id and a
' description. Header and RowOffset set each other, and several setters also raise a change notice
' for a derived read-only property so that bound views refresh it. Clear resets everything, but it
' sets KeyIndex to "NOHEADER" rather than the empty text the constructor uses.
Imports System.IO

Imports WellaVan
Imports WellaVan.ENUMS

Imports EvdeTec.ENUMS

Imports BriteVex.ENUMS
Imports BriteVex.EXT

Namespace TYPES
Public Class TImportInfoType
    Inherits GLBTypeBase

    Private pvTARTImhdrCollItemSource As TARTImhdrCollExt
    Public Property TARTImhdrCollItemSource() As TARTImhdrCollExt
        Get
            Return pvTARTImhdrCollItemSource
        End Get
        Set(ByVal value As TARTImhdrCollExt)
            pvTARTImhdrCollItemSource = value
            NotifyPropertyChanged("TARTImhdrCollItemSource")
        End Set
    End Property
    Private pvIsText As Boolean
    Private pvDelimiter As Char
    Private pvDelimiterString As String
    Private pvDelimiterList As String()
    Private pvHasHeader As Boolean
    Private pvRowOffset As Integer
    Private pvHasTableName As Boolean
    Private pvTableName As String
    Private pvHasDiscount As Boolean
    Private pvTemplateName As String
    Private pvKeyIndex As String
    Private pvIsNewFile As Boolean
    Private pvSelectedFile As String
    Private pvColumnValues As String()
    Private pvHasError As Boolean
    Private pvErrorMessage As String

    Public Sub New()
        IsText = False
        HasHeader = False
        HasTableName = False
        TableName = ""
        KeyIndex = String.Empty
        TemplateName = String.Empty
        HasDiscount = False
        ' These are the names offered for choice, in display order, and Delimiter maps each one to
        ' its character.
        DelimiterList = {"TAB", ";", "SPACE", ",", "@", "#", "NEWLINE", "NONE"}
        DelimiterString = String.Empty
        TARTImhdrCollItemSource = New TARTImhdrCollExt
        ColumnValues = {}
        HasError = False
        ErrorMessage = String.Empty
    End Sub

    Public Property SelectedFile As String
        Get
            Return pvSelectedFile
        End Get
        Set(ByVal value As String)
            pvSelectedFile = value
            ' SelectedFileName is computed from this value, so its change notice is raised here as
            ' well.
            NotifyPropertyChanged()
            NotifyPropertyChanged("SelectedFileName")
        End Set
    End Property
    Public ReadOnly Property SelectedFileName As String
        Get
            ' A SelectedFile of Nothing also counts as empty under Visual Basic string comparison,
            ' so it gives empty text.
            If SelectedFile <> String.Empty Then
                Return Path.GetFileName(SelectedFile)
            End If
            Return String.Empty
        End Get
    End Property
    Public ReadOnly Property FileIndexes As String()
        Get
            Dim pvIdx As Integer = 0
            Dim pvCounter As Integer = 0
            ' The two slots are filled with the character positions of the first and second
            ' underscores, as text. For "ABC_123_456.csv" they are "3" and "7", and a name with
            ' fewer underscores leaves the unfilled slots as Nothing.
            Dim pvIndexes(1) As String

            For Each ch As Char In SelectedFileName
                If ch = "_" Then
                    pvIndexes(pvIdx) = pvCounter.ToString
                    pvIdx += 1
                    ' The loop stops after the second underscore, so later underscores cannot
                    ' write past the two slots.
                    If pvIdx > 1 Then
                        Exit For
                    End If
                End If
                pvCounter += 1
            Next

            Return pvIndexes
        End Get
    End Property
    Public ReadOnly Property FileBrand As String
        Get
            If SelectedFile <> String.Empty Then
                ' The text index is converted to a number implicitly. With positions "3" and "7",
                ' this takes the three characters before the first underscore, "ABC".
                Return SelectedFileName.Substring(0, FileIndexes(0))
            End If
            Return "0"
        End Get
    End Property
    Public ReadOnly Property FileSupplierId As Long
        Get
            If SelectedFile <> String.Empty Then
                ' Takes the characters between the two underscores: start 3 + 1 = 4 and length 7 -
                ' 3 - 1 = 3, giving "123". The code "RP" maps to -1, and any other text is
                ' converted to a Long, which throws if it is not a number.
                If SelectedFileName.Substring(FileIndexes(0) + 1, FileIndexes(1) - FileIndexes(0) - 1) = "RP" Then
                    Return -1
                Else
                    Return SelectedFileName.Substring(FileIndexes(0) + 1, FileIndexes(1) - FileIndexes(0) - 1)
                End If
            End If
            Return 0
        End Get
    End Property
    Public ReadOnly Property FileDescription As String
        Get
            If SelectedFile <> String.Empty Then
                ' Text after the second underscore, without the extension, is returned as it
                ' stands: "ABC_123_456.csv" gives "456".
                Return Path.GetFileNameWithoutExtension(SelectedFileName).Substring(FileIndexes(1) + 1, Path.GetFileNameWithoutExtension(SelectedFileName).Length - 1 - FileIndexes(1))
            End If
            Return 0
        End Get
    End Property
    Public Property DelimiterList As String()
        Get
            Return pvDelimiterList
        End Get
        Set(ByVal value As String())
            pvDelimiterList = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property DelimiterString As String
        Get
            Return pvDelimiterString
        End Get
        Set(ByVal value As String)
            pvDelimiterString = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("Delimiter")
        End Set
    End Property
    Public ReadOnly Property Delimiter As Char
        Get
            ' An empty DelimiterString, as after construction or Clear, falls to Case Else, as
            ' does "NONE", and both give the null character.
            Select Case (DelimiterString)
                Case "TAB"
                    Return ControlChars.Tab
                Case ";"
                    Return ";"c
                Case "SPACE"
                    Return " "c
                Case ","
                    Return ","c
                Case "@"
                    Return "@"c
                Case "#"
                    Return "#"c
                Case "NEWLINE"
                    Return ControlChars.Lf
                Case Else
                    Return ControlChars.NullChar
            End Select
        End Get
    End Property
    Public Property IsText As Boolean
        Get
            Return pvIsText
        End Get
        Set(ByVal value As Boolean)
            pvIsText = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property RowOffset As Integer
        Get
            Return pvRowOffset
        End Get
        Set(ByVal value As Integer)
            pvRowOffset = value
            ' HasHeader and RowOffset keep each other consistent, and an offset of zero means no
            ' header row. The calls end after one step, because setting HasHeader to False does
            ' not touch RowOffset.
            If value = 0 Then
                HasHeader = False
            End If
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property HasHeader As Boolean
        Get
            Return pvHasHeader
        End Get
        Set(ByVal value As Boolean)
            pvHasHeader = value
            ' A header means one row to skip, so RowOffset becomes 1, and setting that non-zero
            ' offset does not call back into HasHeader.
            If value = True Then
                RowOffset = 1
            End If
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property HasTableName As Boolean
        Get
            Return pvHasTableName
        End Get
        Set(ByVal value As Boolean)
            pvHasTableName = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property TableName As String
        Get
            ' Empty text and Nothing both read as "0", so this property never returns empty text.
            If pvTableName = String.Empty Then
                Return "0"
            End If
            Return pvTableName
        End Get
        Set(ByVal value As String)
            If value = String.Empty Then
                pvTableName = "0"
            Else
                pvTableName = value
            End If
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property HasDiscount As Boolean
        Get
            Return pvHasDiscount
        End Get
        Set(ByVal value As Boolean)
            pvHasDiscount = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property TemplateName As String
        Get
            Return pvTemplateName
        End Get
        Set(ByVal value As String)
            pvTemplateName = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property KeyIndex() As String
        Get
            Return pvKeyIndex
        End Get
        Set(ByVal value As String)
            pvKeyIndex = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("KeyIndexId")
        End Set
    End Property
    Public Property KeyIndexId() As Int16
        Get
            ' Reads KeyIndex in upper case as a member name of TARTImportHeadersEnum and returns
            ' its value. Enum.Parse throws for text that names no member, and that includes the
            ' empty KeyIndex set by the constructor.
            Return DirectCast([Enum].Parse(GetType(TARTImportHeadersEnum), KeyIndex.ToUpper), TARTImportHeadersEnum)
        End Get
        Set(ByVal value As Int16)
            ' Stores the member name for the number. A number with no member gives Nothing as
            ' KeyIndex, and the KeyIndex setter then raises the notice for KeyIndexId.
            KeyIndex = [Enum].GetName(GetType(TARTImportHeadersEnum), value)
        End Set
    End Property
    Public Property IsNewFile As Boolean
        Get
            Return pvIsNewFile
        End Get
        Set(ByVal value As Boolean)
            pvIsNewFile = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property ColumnValues As String()
        Get
            Return pvColumnValues
        End Get
        Set(ByVal value As String())
            pvColumnValues = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property HasError As Boolean
        Get
            Return pvHasError
        End Get
        Set(ByVal value As Boolean)
            pvHasError = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property ErrorMessage As String
        Get
            Return pvErrorMessage
        End Get
        Set(ByVal value As String)
            pvErrorMessage = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Overrides Sub Clear()
        IsText = False
        HasHeader = False
        RowOffset = 0
        HasTableName = False
        ' The setter stores this empty text as "0".
        TableName = ""
        HasDiscount = False
        TemplateName = String.Empty
        KeyIndex = "NOHEADER"
        ' A new collection replaces the old one rather than emptying it, so any other holder of
        ' the old instance keeps its rows.
        TARTImhdrCollItemSource = New TARTImhdrCollExt
        DelimiterString = String.Empty
        SelectedFile = ""
        ColumnValues = {}
        HasError = False
        ErrorMessage = String.Empty
    End Sub

End Class
End Namespace
