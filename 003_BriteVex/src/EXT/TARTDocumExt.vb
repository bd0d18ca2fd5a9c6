' Adds a read-only simplified name computed from fldFileName to BASE.TARTDOCUMBase. It also adds a
' KeepLink flag stored as the 2 bit of fldFlagSet1, plus three notifying string properties. The
' simplified name is recomputed on every read and nothing is cached. Clear runs the base Clear
' first and then resets the strings and KeepLink through their setters, so every reset raises a
' change notification.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDocumExt
    Inherits BASE.TARTDOCUMBase
    ''' <summary>
    ''' Backing field for SourcePath; Clear sets it back to an empty string.
    ''' </summary>
    Private pvSourcePath As String
    ''' <summary>
    ''' Empty body; VB still calls the base parameterless constructor implicitly.
    ''' </summary>
    Public Sub New()

    End Sub

#Region "Properties"
    ''' <summary>
    ''' Gets the file Name simplified (without language or extension)
    ''' </summary>
    Public ReadOnly Property FileNameSimplified As String
        Get
            Dim i As Integer = 0
            Dim lvFileName As String = String.Empty
            Dim lvExt As String = String.Empty
            ' fldFileName must not be Nothing, because GetExtension then returns Nothing and
            ' TrimStart would throw. Trimming the dot lets the check below compare "url" rather
            ' than ".url", and a name with no extension gives an empty string.
            lvExt = IO.Path.GetExtension(Me.fldFileName).TrimStart(".")
            If lvExt.ToUpper = "URL" Then
                ' Cuts off the dot and the extension, with no underscore handling: "Guide_EN.url"
                ' (length 12, extension length 3) keeps the first 12 - 1 - 3 = 8 characters,
                ' "Guide_EN".
                lvFileName = Me.fldFileName.Substring(0, Me.fldFileName.Length - 1 - lvExt.Length)
            Else
                lvFileName = Me.fldFileName

                ' i ends at the last underscore. With no underscore it stays at the end of the
                ' name before the extension, and that whole name is kept.
                i = lvFileName.Length - IO.Path.GetExtension(lvFileName).Length
                For j As Integer = 0 To lvFileName.Length - 1
                    If lvFileName(j) = "_" Then
                        i = j
                    End If
                Next j
                ' Example: in "Manual_EN.pdf" the last underscore is at index 6, so Substring(0,
                ' 6) gives "Manual" and the extension is re-added, giving "Manual.pdf". The loop
                ' scans the whole string, extension included.
                lvFileName = lvFileName.Substring(0, i) & IO.Path.GetExtension(Me.fldFileName)

            End If
            Return lvFileName

        End Get
    End Property
    Public Property KeepLink As Boolean
        Get
            Dim lvRet As Boolean
            ' Any flag value with the 2 bit set, such as 6 (4 Or 2), reads as True; the other bits
            ' are ignored.
            If (Me.fldFlagSet1 And 2) Then
                lvRet = True
            Else
                lvRet = False
            End If
            Return lvRet
        End Get
        Set(value As Boolean)
            If value Then
                ' Or sets only the 2 bit and keeps the other flags, so 5 becomes 7.
                Me.fldFlagSet1 = Me.fldFlagSet1 Or 2
            Else
                ' Xor toggles the bit, so this check makes sure it only ever clears it: 7 Xor 2 =
                ' 5. Without the check, 5 Xor 2 would give 7 and turn KeepLink on.
                If (Me.fldFlagSet1 And 2) Then
                    Me.fldFlagSet1 = Me.fldFlagSet1 Xor 2
                End If
            End If
            ' Raised on every set, even when the bit was already in the requested state.
            Me.NotifyPropertyChanged("KeepLink")
        End Set
    End Property
    Public Property SourcePath As String
        Get
            Return pvSourcePath
        End Get
        Set(value As String)
            pvSourcePath = value
            Me.NotifyPropertyChanged("SourcePath")
        End Set
    End Property
#Region "Supproting Properties"
    Private pvDocumType As String
    ''' <summary>
    ''' Plain notifying string, independent of fldFileName and of FileNameSimplified.
    ''' </summary>
    Public Property DocumType As String
        Get
            Return pvDocumType
        End Get
        Set(value As String)
            pvDocumType = value
            Me.NotifyPropertyChanged("DocumType")
        End Set
    End Property
    Private pvDocumLanguage As String
    ''' <summary>
    ''' Plain notifying string; FileNameSimplified does not read or set it.
    ''' </summary>
    Public Property DocumLanguage As String
        Get
            Return pvDocumLanguage
        End Get
        Set(value As String)
            pvDocumLanguage = value
            Me.NotifyPropertyChanged("DocumLanguage")
        End Set
    End Property

#End Region
#End Region

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Runs after MyBase.Clear. Setting KeepLink to False goes through its setter, so only the
        ' 2 bit of fldFlagSet1 is cleared and the other bits keep whatever the base reset left.
        SourcePath = String.Empty
        DocumType = String.Empty
        DocumLanguage = String.Empty
        KeepLink = False
    End Sub


End Class
End Namespace
