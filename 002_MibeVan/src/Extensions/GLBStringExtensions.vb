Namespace Extensions
''' <summary>
''' Ellipsis truncation, e-mail format checks and file-name cleanup, all exposed as extension
''' methods on String.
''' </summary>
Public Module GLBStringExtensions

#Region "Public Function"
    ' https://stackoverflow.com/questions/314995/is-there-a-better-way-to-do-c-substringint-int-with-bounds-checking

    ''' <summary>
    ''' Chop a string.
    ''' </summary>
    ''' <param name="pString">String to chop.</param>
    ''' <param name="pLength">Chop lenght.</param>
    ''' <returns>Choped string.</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function Chop(ByVal pString As String, ByVal pLength As Integer) As String

        ' pLength counts the three dots, so "Hello world" with 8 gives "Hello...". A pLength below
        ' 3 makes Substring throw when the string is longer than pLength.
        If pString.Length > pLength Then
            Chop = pString.Substring(0, pLength - 3) & "..."
        Else
            Chop = pString
        End If

    End Function

    ''' <summary>
    ''' Chop a string.
    ''' </summary>
    ''' <param name="pString">String to chop.</param>
    ''' <param name="pLength">Chop lenght.</param>
    ''' <param name="pChoppedString">Choped string.</param>
    ''' <param name="pException">Exception.</param>
    ''' <returns>Error Code 0: OK; -1 Error</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function Chop(ByVal pString As String, ByVal pLength As Integer, ByRef pChoppedString As String, ByRef pException As WellaVan.GLBExceptionBase) As Short

        ' Stays 0 when no exception is caught, which signals success.
        Dim ErrorCd As Short
        Dim Position As String = "?.?"

        Try

            ' 1. Position
            Position = "1.0"

            ' Log initialization
            MibeVan.EXT.BGLBLogExt.TGLBLog.Clear()
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldDomainUid = WellaVan.DomainInfo.DomainUid
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldUserId = 0
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldExecutable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldClassName = "GLBStringExtensions"
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString

            ' 2. Position
            Position = "2.0"

            ' Any exception from the two-argument overload, such as a null string or short length,
            ' lands in the catch.
            pChoppedString = pString.Chop(pLength)

        Catch ex As Exception

            ' Log
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(ex)
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
            MibeVan.EXT.BGLBLogExt.TGLBLog.fldPosition = Position
            MibeVan.EXT.BGLBLogExt.Log(pException)

            ' Hands the caught exception back to the caller along with the -1 code.
            pException = New WellaVan.GLBExceptionBase(ex)
            ErrorCd = -1

        End Try

        Return ErrorCd

    End Function

    ''' <summary>
    ''' Check if an email is valid.
    ''' </summary>
    ''' <param name="s">Email to check.</param>
    ''' <returns>Result.</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function IsValidEmailFormat(ByVal s As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function

    ''' <summary>
    ''' Remove characters that are forbidden in Windows filenames.
    ''' </summary>
    ''' <param name="pString">String to remove forbidden filename character.</param>
    ''' <returns>String without forbidden filename character.</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function RemoveInvalidFileNameCharacters(ByVal pString As String) As String

        Dim AInvalid As Char() = System.IO.Path.GetInvalidFileNameChars()

        For Each Invalid As Char In AInvalid
            ' One-for-one replacement keeps the length, and slashes are replaced too: "a:b?.txt"
            ' becomes "a_b_.txt".
            pString = pString.Replace(Invalid, "_")
        Next

        RemoveInvalidFileNameCharacters = pString

    End Function
#End Region

End Module
End Namespace
