Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reads the licence file (%AppData%\Wiuse\Licenses\V6\AlroRex00L.LIC: [SECTION] lines, then
''' Key=Value lines) and builds and compares the encrypted device id (request code and DeviceUID).
''' Return codes: 0 ok, -100 not found, -1 error.
''' </summary>
Public Module LicenseFunctions

    ''' <summary>
    ''' Gives the value of pKey in section pSection of licence pLicenseName's file pFilePath.
    ''' Section and key names match regardless of case.
    ''' </summary>
    Public Function GetLicenseKeyValue(pFilePath As String, pLicenseName As String, pSection As String, pKey As String, ByRef pValue As String) As Short
        Dim lFriendlyCode As Short = -100
        Dim lSection As String = String.Empty
        Dim lLine As String
        Dim lSeparator As Integer

        Try
            pValue = String.Empty

            For Each lLineRead As String In File.ReadAllLines(pFilePath)
                lLine = lLineRead.Trim

                If lLine.StartsWith("[") AndAlso lLine.EndsWith("]") Then
                    lSection = lLine.Substring(1, lLine.Length - 2).Trim
                Else
                    lSeparator = lLine.IndexOf("="c)
                    If lSeparator > 0 AndAlso
                       String.Equals(lSection, pSection, StringComparison.OrdinalIgnoreCase) AndAlso
                       String.Equals(lLine.Substring(0, lSeparator).Trim, pKey, StringComparison.OrdinalIgnoreCase) Then
                        pValue = lLine.Substring(lSeparator + 1).Trim
                        lFriendlyCode = 0
                        Exit For
                    End If
                End If
            Next

        Catch ex As Exception
            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Encrypts a device serial number into the form the licence holds (upper-case hex of the
    ''' SHA-256 of the trimmed serial).
    ''' </summary>
    Public Function EncryptDeviceUID(pDeviceUID As String, ByRef pEncryptedDeviceUID As String) As Short
        Try
            Using lSHA256 As SHA256 = SHA256.Create()
                pEncryptedDeviceUID = BitConverter.ToString(lSHA256.ComputeHash(Encoding.UTF8.GetBytes(pDeviceUID.Trim))).Replace("-", "")
            End Using
        Catch ex As Exception
            pEncryptedDeviceUID = String.Empty
            Return -1
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' pIsSame is True when both encrypted device ids are the same (hex, any case).
    ''' </summary>
    Public Function CompareEncryptedDeviceUID(pEncryptedDeviceUID1 As String, pEncryptedDeviceUID2 As String, ByRef pIsSame As Boolean) As Short
        pIsSame = False

        If String.IsNullOrWhiteSpace(pEncryptedDeviceUID1) OrElse String.IsNullOrWhiteSpace(pEncryptedDeviceUID2) Then
            Return -100
        End If

        pIsSame = String.Equals(pEncryptedDeviceUID1.Trim, pEncryptedDeviceUID2.Trim, StringComparison.OrdinalIgnoreCase)

        Return 0
    End Function

End Module
