Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Windows.Controls

''' <summary>
''' WPF validation rule for CAS registry numbers written as digits-2 digits-check digit.
''' </summary>
Public Class CASNrValidator
    Inherits ValidationRule

    ''' <summary>
    ''' The patterns are anchored, so the whole string must match, and at most one pattern can
    ''' match. For example, 1234-56-7 matches only format 3.
    ''' pValidFormat is only ever set to True, so the caller must start it at False.
    ''' </summary>
    Private Sub CheckFormat(pCheckString As String, ByRef pFormatId As Integer, ByRef pValidFormat As Boolean)
        Dim lPattern As String

        lPattern = "^[0-9]{2}-[0-9]{2}-[0-9]\z"

        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 1
            pValidFormat = True
        End If

        lPattern = "^[0-9]{3}-[0-9]{2}-[0-9]\z"
        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 2
            pValidFormat = True
        End If

        lPattern = "^[0-9]{4}-[0-9]{2}-[0-9]\z"
        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 3
            pValidFormat = True
        End If

        lPattern = "^[0-9]{5}-[0-9]{2}-[0-9]\z"
        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 4
            pValidFormat = True
        End If

        lPattern = "^[0-9]{6}-[0-9]{2}-[0-9]\z"
        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 5
            pValidFormat = True
        End If

        lPattern = "^[0-9]{7}-[0-9]{2}-[0-9]\z"
        If Regex.IsMatch(pCheckString, lPattern) Then
            pFormatId = 6
            pValidFormat = True
        End If

    End Sub
    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        Dim lCheckString As String
        Dim lCASNrArr As String()
        Dim lFormatId As Integer
        Dim lValidFormat As Boolean
        Dim lCasNr As String
        Dim lSum As Integer
        Dim lAdd As Integer
        Dim lCheckNr As Integer = 1

        Dim lException As WellaVan.GLBExceptionBase = Nothing

        ' value must not be Nothing, because ToString is called on it directly.
        lCheckString = value.ToString()
        CheckFormat(lCheckString, lFormatId, lValidFormat)

        If lValidFormat Then
            lCASNrArr = Split(lCheckString, "-")
            lCasNr = lCASNrArr(0) & lCASNrArr(1)

            ' Digits are weighted 1, 2, 3 and so on from the rightmost digit. For 7732-18-5:
            ' 8·1+1·2+2·3+3·4+7·5+7·6 = 105, and 105 Mod 10 = 5, which matches the check digit.
            For i As Integer = lCasNr.Length - 1 To 0 Step -1
                lAdd = Val(lCasNr(i)) * lCheckNr
                lSum = lSum + lAdd
                lCheckNr = lCheckNr + 1
            Next

            Debug.WriteLine(lSum Mod 10)

            ' CInt needs the third part to be numeric; the format check guarantees that it is
            ' exactly one digit.
            If lSum Mod 10 = CInt(lCASNrArr(2)) Then
                Return New ValidationResult(True, Nothing)
            Else
                Return New ValidationResult(False, "CheckSum is different")
            End If
        Else
            Return New ValidationResult(False, "Not a valid CASNr")
        End If

    End Function

End Class
