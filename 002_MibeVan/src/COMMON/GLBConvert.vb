Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Imports WellaVan
Imports WellaVan.BASE
Imports WellaVan.ENUMS

Imports MibeVan.EXT
Imports MibeVan.EXT.BGLBLogExt
Imports LyBTRCOM

Namespace COMMON
''' <summary>
''' Converts typed values to byte arrays and back, keyed by ConversionType, so a value must be read
''' with the same member it was written with. Integers and booleans use BitConverter in the
''' platform's byte order, decimals use their 16 Decimal.GetBits bytes, dates use fixed-width ASCII
''' digits, text uses ASCII or UTF-16, and passwords go through Rijndael in CBC mode. Every member
''' is Shared and the class holds no fields, so calls share no state.
''' </summary>
Public Class GLBConvert
    ''' <summary>
    ''' Stored as Short, and 0 (cUndefined) means no conversion: ConvertFromByteArray returns
    ''' Nothing for it and ConvertToByteArray returns an empty array.
    ''' </summary>
    Public Enum ConversionType As Short
        cBoolean = 1
        cByteArray = 2
        cDateCust = 3
        cDateTime = 4
        cInteger = 5
        cLNString = 6
        cLong = 7
        cLString = 8
        cMLNString = 9
        cMLString = 10
        cMNString = 11
        cMString = 12
        cNString = 13
        cShortCust = 14
        cString = 15
        cCoordinate = 16
        cPointer = 17
        cDecimal = 18
        cVOList = 19
        cEmail = 20
        cEnum = 21
        cRecipe = 22
        cPassword = 23
        cUndefined = 0
        ' The same conversions under the names the callers use.
        None = cUndefined
        ''' <summary>
        ''' Each alias has the same value as its c-member, so the Select Case blocks below, which
        ''' name only c-members, treat an alias exactly like its base member.
        ''' </summary>
        [Boolean] = cBoolean : W_BOOLEAN = cBoolean : ctBooleanType = cBoolean : DB_Boolean = cBoolean
        ByteArray = cByteArray : DB_ByteArray = cByteArray
        DateCust = cDateCust : DB_DateCust = cDateCust
        DateTime = cDateTime : DB_DateTime = cDateTime
        [Integer] = cInteger : W_INT32 = cInteger : DB_Integer = cInteger
        LNString = cLNString : DB_LNString = cLNString
        [Long] = cLong : ctLong = cLong : DB_Long = cLong
        LString = cLString : DB_LString = cLString
        MLNString = cMLNString : DB_MLNString = cMLNString
        MLString = cMLString : DB_MLString = cMLString
        MNString = cMNString : DB_MNString = cMNString
        MString = cMString : DB_MString = cMString
        NString = cNString : DB_NString = cNString
        [Short] = cShortCust : W_INT16 = cShortCust : ctShort = cShortCust : DB_Short = cShortCust
        [String] = cString : W_STRING = cString : ctString = cString : DB_String = cString
        Coordinate = cCoordinate : DB_Coordinate = cCoordinate
        Pointer = cPointer : DB_Pointer = cPointer
        ''' <summary>
        ''' [DOUBLE] equals cDecimal, so such values are stored as the 16 GetBits bytes of a
        ''' Decimal, not as an 8-byte floating-point double.
        ''' </summary>
        [Decimal] = cDecimal : [DOUBLE] = cDecimal : DB_Decimal = cDecimal
        ''' <summary>
        ''' TXT_Binary equals cVOList, so it is read and written as ASCII text, not as raw bytes.
        ''' </summary>
        VOList = cVOList : TXT_Binary = cVOList
        Email = cEmail : TXT_Email = cEmail
        [Enum] = cEnum : EnumData = cEnum : DB_Enum = cEnum
        Recipe = cRecipe
        ' An encrypted value behind a 32-character key prefix, as cPassword.
        Password = cPassword : NullableBinary = cPassword
    End Enum

    ''' <summary>
    ''' Decodes a stored byte array into a boxed value of the type chosen by pConversionType. A
    ''' non-empty array is parsed. An empty array gets a fixed default per type. pRemoveNullChar
    ''' strips every U+0000 from decoded text, including embedded ones as well as trailing padding.
    ''' pDefaultInd is used only by the date types, when the bytes decode to empty text.
    ''' </summary>
    Public Shared Function ConvertFromByteArray(pConversionType As ConversionType, pByteArray() As Byte, Optional pRemoveNullChar As Boolean = True, Optional pDefaultInd As String = "F") As Object
        Dim vRetVal As Object = Nothing
        Dim vTempString As String
        Dim vDefaultIndication As String

        ' pByteArray must not be Nothing, because Length is read before any branch. A zero-length
        ' array skips parsing and goes to the defaults in the Else block.
        If pByteArray.Length > 0 Then
            Select Case pConversionType
                Case ConversionType.cBoolean
                    ' ToBoolean looks at byte 0 alone: any non-zero byte gives True, and any later
                    ' bytes are ignored.
                    vRetVal = BitConverter.ToBoolean(pByteArray, 0)
                Case ConversionType.cByteArray
                    vRetVal = pByteArray
                Case ConversionType.cDateCust
                    ' A buffer made entirely of null padding becomes an empty string here, which
                    ' leads to the default-date branch below.
                    If pRemoveNullChar Then
                        vTempString = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vTempString = Encoding.ASCII.GetString(pByteArray)
                    End If
                    ' The text must be at least 8 digits laid out as yyyyMMdd. Characters 0-3 give
                    ' the year, 4-5 the month and 6-7 the day. Anything shorter or non-numeric
                    ' makes Substring or CInt throw, and nothing here catches it.
                    If vTempString <> String.Empty Then
                        vRetVal = New Date(CInt(vTempString.Substring(0, 4)), CInt(vTempString.Substring(4, 2)), CInt(vTempString.Substring(6, 2)))
                    Else 'Empty value
                        ' "1" or "T", in either case, selects today's date at midnight. Any other
                        ' indicator, including the default "F", gives Date.MinValue.
                        vDefaultIndication = pDefaultInd.ToUpper
                        Select Case vDefaultIndication
                            Case "1", "T"
                                vRetVal = Now.Date
                            Case Else
                                vRetVal = Date.MinValue
                        End Select
                    End If
                Case ConversionType.cDateTime
                    If pRemoveNullChar Then
                        vTempString = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vTempString = Encoding.ASCII.GetString(pByteArray)
                    End If
                    If vTempString <> String.Empty Then
                        ' Same layout as cDateCust, extended to 14 digits yyyyMMddHHmmss.
                        ' Characters 8-9 give the hour, 10-11 the minute and 12-13 the second,
                        ' matching the format ConvertToByteArray writes.
                        vRetVal = New Date(CInt(vTempString.Substring(0, 4)), CInt(vTempString.Substring(4, 2)), CInt(vTempString.Substring(6, 2)), CInt(vTempString.Substring(8, 2)), CInt(vTempString.Substring(10, 2)), CInt(vTempString.Substring(12, 2)))
                    Else 'Empty value
                        vRetVal = Now
                        vDefaultIndication = pDefaultInd.ToUpper
                        ' "1" or "T" gives the current date and time. Every other indicator gives
                        ' Date.MinValue.
                        Select Case vDefaultIndication
                            Case "1", "T"
                                vRetVal = Now
                            Case Else
                                vRetVal = Date.MinValue
                        End Select
                    End If
                Case ConversionType.cInteger
                    ' Reads the first 4 bytes. A shorter array makes BitConverter throw, and any
                    ' extra bytes are ignored.
                    vRetVal = BitConverter.ToInt32(pByteArray, 0)
                Case ConversionType.cLNString
                    If pRemoveNullChar Then
                        ' UTF-16 little-endian, two bytes per character. This is the decoding used
                        ' by all the N-named string types and by cPointer.
                        vRetVal = Encoding.Unicode.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.Unicode.GetString(pByteArray)
                    End If
                Case ConversionType.cLong
                    ' Reads the first 8 bytes, so at least 8 are required.
                    vRetVal = BitConverter.ToInt64(pByteArray, 0)
                Case ConversionType.cLString
                    If pRemoveNullChar Then
                        ' ASCII decoding. Bytes above 127 come back as '?', so text written with a
                        ' non-ASCII character cannot round-trip through the ASCII-based types.
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cMLNString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.Unicode.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.Unicode.GetString(pByteArray)
                    End If
                Case ConversionType.cMLString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cMNString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.Unicode.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.Unicode.GetString(pByteArray)
                    End If
                Case ConversionType.cMString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cNString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.Unicode.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.Unicode.GetString(pByteArray)
                    End If
                Case ConversionType.cShortCust
                    ' Reads the first 2 bytes as a Short.
                    vRetVal = BitConverter.ToInt16(pByteArray, 0)
                Case ConversionType.cString
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cCoordinate
                    ' Copies exactly the first 16 bytes. Fewer than 16 makes Array.Copy throw, and
                    ' extra bytes are dropped before BytesToDecimal sees the buffer.
                    Dim vTempByteArray(15) As Byte
                    Array.Copy(pByteArray, vTempByteArray, 16)
                    vRetVal = BytesToDecimal(vTempByteArray)
                Case ConversionType.cDecimal
                    Dim vTempByteArray(15) As Byte
                    Array.Copy(pByteArray, vTempByteArray, 16)
                    vRetVal = BytesToDecimal(vTempByteArray)
                Case ConversionType.cPointer
                    If pRemoveNullChar Then
                        vRetVal = Encoding.Unicode.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.Unicode.GetString(pByteArray)
                    End If
                Case ConversionType.cVOList
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cRecipe
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cEmail
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cEnum
                    If pRemoveNullChar Then
                        vRetVal = Encoding.ASCII.GetString(pByteArray).Replace(vbNullChar, "")
                    Else
                        vRetVal = Encoding.ASCII.GetString(pByteArray)
                    End If
                Case ConversionType.cPassword
                    ' Returns the decrypted string directly. DecryptPassword returns an empty
                    ' string rather than throwing when decryption fails.
                    Return DecryptPassword(pByteArray)
                ' cUndefined and any unlisted value leave vRetVal as Nothing.
                Case ConversionType.cUndefined
                    Exit Select
                Case Else
                    Exit Select
            End Select
        Else
            ' Defaults for an empty input array. Strings get String.Empty and dates get
            ' Date.MinValue, whatever pDefaultInd says.
            Select Case pConversionType
                Case ConversionType.cBoolean
                    vRetVal = False
                Case ConversionType.cByteArray
                    ' The result is Nothing, typed as a byte array, not an empty array.
                    vRetVal = CType(Nothing, Byte())
                Case ConversionType.cDateCust
                    vRetVal = Date.MinValue
                Case ConversionType.cDateTime
                    vRetVal = Date.MinValue
                Case ConversionType.cInteger
                    ' The literal 0 boxes as Integer, and the Long, Short, Coordinate and Decimal
                    ' defaults below do the same. A caller unboxing to the exact requested type,
                    ' for example with DirectCast to Long, will fail on these defaults.
                    vRetVal = 0
                Case ConversionType.cLNString
                    vRetVal = String.Empty
                Case ConversionType.cLong
                    vRetVal = 0
                Case ConversionType.cLString
                    vRetVal = String.Empty
                Case ConversionType.cMLNString
                    vRetVal = String.Empty
                Case ConversionType.cMLString
                    vRetVal = String.Empty
                Case ConversionType.cMNString
                    vRetVal = String.Empty
                Case ConversionType.cMString
                    vRetVal = String.Empty
                Case ConversionType.cNString
                    vRetVal = String.Empty
                Case ConversionType.cShortCust
                    vRetVal = 0
                Case ConversionType.cString
                    vRetVal = String.Empty
                Case ConversionType.cCoordinate
                    vRetVal = 0
                Case ConversionType.cDecimal
                    vRetVal = 0
                Case ConversionType.cPointer
                    vRetVal = String.Empty
                Case ConversionType.cVOList
                    vRetVal = String.Empty
                Case ConversionType.cRecipe
                    vRetVal = String.Empty
                Case ConversionType.cEmail
                    vRetVal = String.Empty
                Case ConversionType.cEnum
                    vRetVal = String.Empty
                Case ConversionType.cPassword
                    vRetVal = String.Empty
            End Select
        End If

        Return vRetVal
    End Function


    ''' <summary>
    ''' Encodes pValue into bytes for the chosen type, mirroring ConvertFromByteArray's layouts so
    ''' that the bytes produced can be decoded by the same ConversionType. A value that cannot be
    ''' converted to the requested type, such as a non-numeric string for cInteger, raises the VB
    ''' conversion exception to the caller.
    ''' </summary>
    Public Shared Function ConvertToByteArray(pConversionType As ConversionType, pValue As Object) As Byte()
        Dim vRetVal() As Byte = New Byte() {}
        Dim vDecimal As Decimal

        ' Nothing encodes to a zero-length array, which ConvertFromByteArray then turns back into
        ' the type's default, not into Nothing.
        If Not pValue Is Nothing Then
            Select Case pConversionType
                Case ConversionType.cBoolean
                    ' GetBytes(Boolean) yields a single byte, 1 or 0.
                    vRetVal = BitConverter.GetBytes(CBool(pValue))
                Case ConversionType.cByteArray
                    ' The caller's array is returned as the same reference, so later changes to
                    ' either are visible through both.
                    vRetVal = CType(pValue, Byte())
                Case ConversionType.cCoordinate
                    pValue.ToString.Replace(".", ",")
                    ' CDec parses strings with the current culture, so the accepted decimal
                    ' separator depends on the thread's culture settings.
                    vDecimal = CDec(pValue)
                    ' Always 16 bytes, which is what the read side copies.
                    vRetVal = DecimalToBytes(vDecimal)
                Case ConversionType.cDecimal
                    pValue.ToString.Replace(".", ",")
                    vDecimal = CDec(pValue)
                    vRetVal = DecimalToBytes(vDecimal)
                Case ConversionType.cDateCust
                    ' Writes 8 ASCII digits in the order the reader slices them: year, then month,
                    ' then day. The time of day is dropped.
                    vRetVal = Encoding.ASCII.GetBytes(CDate(pValue).ToString("yyyyMMdd"))
                Case ConversionType.cDateTime
                    ' Writes 14 digits using HH, the 24-hour clock, so the reader's CInt of
                    ' characters 8-9 gets an hour in the range 0-23.
                    vRetVal = Encoding.ASCII.GetBytes(CDate(pValue).ToString("yyyyMMddHHmmss"))
                Case ConversionType.cInteger
                    vRetVal = BitConverter.GetBytes(CInt(pValue))
                Case ConversionType.cLNString
                    ' UTF-16 without a byte-order mark, so a string of n characters becomes 2n
                    ' bytes.
                    vRetVal = Encoding.Unicode.GetBytes(pValue.ToString)
                Case ConversionType.cLong
                    vRetVal = BitConverter.GetBytes(CLng(pValue))
                Case ConversionType.cLString
                    ' Characters outside ASCII are written as '?' and cannot be recovered.
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cMLNString
                    vRetVal = Encoding.Unicode.GetBytes(pValue.ToString)
                Case ConversionType.cMLString
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cMNString
                    vRetVal = Encoding.Unicode.GetBytes(pValue.ToString)
                Case ConversionType.cMString
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cNString
                    vRetVal = Encoding.Unicode.GetBytes(pValue.ToString)
                Case ConversionType.cPointer
                    vRetVal = Encoding.Unicode.GetBytes(pValue.ToString)
                Case ConversionType.cShortCust
                    vRetVal = BitConverter.GetBytes(CShort(pValue))
                Case ConversionType.cString
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                ' Leaves vRetVal as the empty array created at the top.
                Case ConversionType.cUndefined
                    Exit Select
                Case ConversionType.cVOList
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cEmail
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cEnum
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cRecipe
                    vRetVal = Encoding.ASCII.GetBytes(pValue.ToString)
                Case ConversionType.cPassword
                    ' The string form of pValue must start with the 32-character key block that
                    ' EncryptPassword expects.
                    vRetVal = EncryptPassword(pValue.ToString)
            End Select
        End If

        Return vRetVal
    End Function

    ''' <summary>
    ''' Decimal.GetBits returns four integers: low, middle and high words of the 96-bit mantissa,
    ''' then flags holding scale and sign. Each integer adds 4 bytes, giving 16. For example, 1.5 is
    ''' mantissa 15 with scale 1, so its bytes are 15 in the first word, zeros in the next two, and
    ''' flags 0x00010000.
    ''' </summary>
    Public Shared Function DecimalToBytes(pDecimal As Decimal) As Byte()
        Dim vIntegers() As Integer
        vIntegers = Decimal.GetBits(pDecimal)
        Dim vBuilder As List(Of Byte) = New List(Of Byte)
        For Each vValue As Integer In vIntegers
            vBuilder.AddRange(BitConverter.GetBytes(vValue))
        Next
        Return vBuilder.ToArray
    End Function

    ''' <summary>
    ''' Inverse of DecimalToBytes. The 16 bytes are read back as four integers in the same order and
    ''' byte layout, then passed to the Decimal constructor.
    ''' </summary>
    Public Shared Function BytesToDecimal(pBytes() As Byte) As Decimal
        Dim vDecimal As Decimal
        Dim vInteger() As Integer = New Integer(3) {}
        ' The length is checked here; ConvertFromByteArray already trims to 16 before calling.
        If pBytes.Count <> 16 Then Throw New Exception("A decimal must be created from exactly 16 bytes")
        Dim x As Integer = 0
        Do
            ' Offsets 0, 4, 8 and 12 map through x \ 4 to slots 0 to 3.
            vInteger(x \ 4) = BitConverter.ToInt32(pBytes, x)
            x += 4
        Loop Until x >= 16
        ' The Decimal constructor rejects a flags word with an invalid scale or unused bits set,
        ' so corrupted bytes throw here rather than producing a wrong value.
        vDecimal = New Decimal(vInteger)
        Return vDecimal
    End Function

#Region " Encryption "
    ''' <summary>
    ''' Expects a 32-byte ASCII key block followed by ciphertext. The key block, with trailing '0'
    ''' characters removed, seeds CalculateKeyString via the Common source. The decrypted bytes are
    ''' returned as ASCII text, and any failure yields an empty string.
    ''' </summary>
    Private Shared Function DecryptPassword(pData() As Byte) As String
        Dim vRetCode As New GLBReturnCode
        Dim vException As New GLBExceptionBase
        Dim vRetString As String

        Try
            vRetString = String.Empty
            Dim vKey As Byte() = New Byte(31) {}
            ' Input of 32 bytes or fewer has no ciphertext after the key block and returns
            ' String.Empty.
            If pData.Length > 32 Then
                Array.Copy(pData, 0, vKey, 0, 32)
                ' Trailing '0' characters are taken as padding. A key that really ends in '0'
                ' loses those characters, and decryption then uses that shortened key.
                Dim vKeyString As String = Encoding.ASCII.GetString(vKey).TrimEnd("0"c)
                ' Sized to exactly the bytes after the key block. For example, 48 input bytes give
                ' a 16-byte ciphertext.
                Dim vPasswordBytes(pData.Length - 32 - 1) As Byte
                Array.Copy(pData, 32, vPasswordBytes, 0, pData.Length - 32)
                Dim vDecryptedData() As Byte = New Byte() {}
                vRetCode = DecryptBytes(TGLBEncryptionSourceEnum.Common, vPasswordBytes, vKeyString, vDecryptedData, vException)
                If vRetCode.ReturnCode = 0 Then
                    ' DecryptBytes returns a buffer longer than the plaintext with zeros after it,
                    ' so the trailing nulls are trimmed here.
                    vRetString = Encoding.ASCII.GetString(vDecryptedData).TrimEnd(vbNullChar)
                End If
            Else
                vRetString = String.Empty
            End If
        Catch ex As Exception
            vRetString = String.Empty
        End Try
        Return vRetString
    End Function

    ''' <summary>
    ''' Splits pData into a 32-character key block and the plaintext after it. The key block is
    ''' trimmed of trailing '0' characters the same way DecryptPassword does. The result contains
    ''' the ciphertext alone, without the key block in front.
    ''' </summary>
    Private Shared Function EncryptPassword(pData As String) As Byte()
        Dim vRetCode As New GLBReturnCode
        Dim vException As New GLBExceptionBase
        Dim vRetBytes() As Byte

        Try
            vRetBytes = New Byte() {}
            Dim vKey(32) As Byte
            ' Strings of 32 characters or fewer carry no password text and produce an empty array.
            If pData.Length > 32 Then
                Dim vKeyString As String = pData.Substring(0, 32).TrimEnd("0"c)
                Dim vPasswordBytes((pData.Length - 32) - 1) As Byte
                Dim vPasswd2 As String = pData.Substring(32, pData.Length - 32)
                ' The plaintext is taken as ASCII, so non-ASCII characters are encrypted as '?'.
                vPasswordBytes = Encoding.ASCII.GetBytes(vPasswd2)
                Dim vEncryptedData() As Byte = New Byte() {}
                vRetCode = EncryptBytes(TGLBEncryptionSourceEnum.Common, vPasswordBytes, vKeyString, vEncryptedData, vException)
                ' On a non-zero return code the empty array stays the result. EncryptBytes has
                ' already logged the exception.
                If vRetCode.ReturnCode = 0 Then
                    vRetBytes = vEncryptedData
                End If
            Else
                vRetBytes = New Byte() {}
            End If
        Catch ex As Exception
            vRetBytes = New Byte() {}
        End Try

        Return vRetBytes
    End Function

    ''' <summary>
    ''' Builds the Common-source key by overwriting four 4-byte slots of a fixed 32-byte base with
    ''' the first 16 bytes of pKey: bytes 0-3 go to 4-7, 4-7 to 12-15, 8-11 to 20-23 and 12-15 to
    ''' 28-31. The IV is a fixed 16-byte value, so it does not depend on pKey.
    ''' </summary>
    Private Shared Sub CalculateKeyString(pKey As String, ByRef pKeyIV() As Byte, ByRef pKeyBytes() As Byte)
        Dim vKeyBytes(32) As Byte
        pKeyBytes = Encoding.ASCII.GetBytes(pKey)
        vKeyBytes = Encoding.ASCII.GetBytes("KEY_PLACEHOLDER_0123456789ABCDEF")
        pKeyIV = Encoding.ASCII.GetBytes("IV_PLACEHOLDER_0")

        ' Each slot is filled only when pKey is long enough for it. For example, a 10-character
        ' key fills positions 4-7 and 12-15, its bytes 8-9 are not used, and a key shorter than 4
        ' characters leaves the base key unchanged.
        If pKeyBytes.Length >= 4 Then
            vKeyBytes(4) = pKeyBytes(0)
            vKeyBytes(5) = pKeyBytes(1)
            vKeyBytes(6) = pKeyBytes(2)
            vKeyBytes(7) = pKeyBytes(3)
        End If

        If pKeyBytes.Length >= 8 Then
            vKeyBytes(12) = pKeyBytes(4)
            vKeyBytes(13) = pKeyBytes(5)
            vKeyBytes(14) = pKeyBytes(6)
            vKeyBytes(15) = pKeyBytes(7)
        End If

        If pKeyBytes.Length >= 12 Then
            vKeyBytes(20) = pKeyBytes(8)
            vKeyBytes(21) = pKeyBytes(9)
            vKeyBytes(22) = pKeyBytes(10)
            vKeyBytes(23) = pKeyBytes(11)
        End If

        If pKeyBytes.Length >= 16 Then
            vKeyBytes(28) = pKeyBytes(12)
            vKeyBytes(29) = pKeyBytes(13)
            vKeyBytes(30) = pKeyBytes(14)
            vKeyBytes(31) = pKeyBytes(15)
        End If

        ReDim pKeyBytes(32)
        ' The key handed back is vKeyBytes, so its length is that of the 32-character base, 32
        ' bytes, which is a valid Rijndael key size.
        pKeyBytes = vKeyBytes

    End Sub

    ''' <summary>
    ''' Same slot scheme as CalculateKeyString, but with a different base key and IV. Data encrypted
    ''' under the File source will not decrypt under the Common source, even with the same pKey.
    ''' </summary>
    Private Shared Sub CalculateKeyFile(pKey As String, ByRef pKeyIV() As Byte, ByRef pKeyBytes() As Byte)
        Dim vKeyBytes(32) As Byte
        pKeyBytes = Encoding.ASCII.GetBytes(pKey)
        vKeyBytes = Encoding.ASCII.GetBytes("FILE_KEY_PLACEHOLDER_0123456789A")
        pKeyIV = Encoding.ASCII.GetBytes("FILE_IV_PLACEHLD")

        If pKeyBytes.Length >= 4 Then
            vKeyBytes(4) = pKeyBytes(0)
            vKeyBytes(5) = pKeyBytes(1)
            vKeyBytes(6) = pKeyBytes(2)
            vKeyBytes(7) = pKeyBytes(3)
        End If

        If pKeyBytes.Length >= 8 Then
            vKeyBytes(12) = pKeyBytes(4)
            vKeyBytes(13) = pKeyBytes(5)
            vKeyBytes(14) = pKeyBytes(6)
            vKeyBytes(15) = pKeyBytes(7)
        End If

        If pKeyBytes.Length >= 12 Then
            vKeyBytes(20) = pKeyBytes(8)
            vKeyBytes(21) = pKeyBytes(9)
            vKeyBytes(22) = pKeyBytes(10)
            vKeyBytes(23) = pKeyBytes(11)
        End If

        If pKeyBytes.Length >= 16 Then
            vKeyBytes(28) = pKeyBytes(12)
            vKeyBytes(29) = pKeyBytes(13)
            vKeyBytes(30) = pKeyBytes(14)
            vKeyBytes(31) = pKeyBytes(15)
        End If

        ReDim pKeyBytes(32)
        pKeyBytes = vKeyBytes

    End Sub

    ''' <summary>
    ''' Encrypts pBytesToEncrypt into pEncryptedBytes with a key chosen by pEncryptionSource.
    ''' Returns a code of 0 on success, or -1 after logging the exception and storing it in
    ''' pException.
    ''' </summary>
    Private Shared Function EncryptBytes(pEncryptionSource As TGLBEncryptionSourceEnum, pBytesToEncrypt() As Byte, pKey As String, ByRef pEncryptedBytes() As Byte, ByRef pException As GLBExceptionBase) As GLBReturnCode
        Dim vKey(256) As Byte
        Dim vCSEncryptStream As CryptoStream
        Dim vMemoryStream As MemoryStream = Nothing
        Dim vCSDecryptStream As MemoryStream = Nothing
        Dim vDecryptedBytes() As Byte = Nothing
        Dim vRetCode As New GLBReturnCode
        Dim vPosition As String = "?.?"
        Dim vRijndaelCryptoService As RijndaelManaged
        Dim vICryptoTransformEncrypt As ICryptoTransform
        Dim vIV(32) As Byte
        Dim vKeyIV(16) As Byte
        Dim vLenError As Byte = 0

        Try
            vPosition = "1.0"

            vRijndaelCryptoService = New RijndaelManaged
            ' RijndaelManaged uses a 128-bit block and PKCS7 padding by default, so the ciphertext
            ' is rounded up to the next multiple of 16 bytes. For example, 5 plaintext bytes give
            ' 16, and 16 bytes give 32.
            vRijndaelCryptoService.Mode = CipherMode.CBC

            ' Any other source value leaves vKey at 257 bytes and vKeyIV at 17 bytes, sizes
            ' Rijndael rejects. CreateEncryptor then throws, and the catch block handles it.
            Select Case pEncryptionSource
                Case TGLBEncryptionSourceEnum.File
                    CalculateKeyFile(pKey, vKeyIV, vKey)
                Case TGLBEncryptionSourceEnum.Common
                    CalculateKeyString(pKey, vKeyIV, vKey)
            End Select
            vICryptoTransformEncrypt = vRijndaelCryptoService.CreateEncryptor(vKey, vKeyIV)

            If vRetCode.ReturnCode = 0 Then
                Dim vMem2 As New MemoryStream
                vCSEncryptStream = New CryptoStream(vMem2, vICryptoTransformEncrypt, CryptoStreamMode.Write)
                vCSEncryptStream.Write(pBytesToEncrypt, 0, pBytesToEncrypt.Length)
                ' FlushFinalBlock pads and writes the last block. Without it, vMem2 would hold
                ' only the full blocks already written.
                vCSEncryptStream.FlushFinalBlock()
                pEncryptedBytes = vMem2.ToArray
                vCSEncryptStream.Close()
                vMem2.Close()
            End If

        Catch ex As Exception
            ' Fills the shared log record before writing it out. The class name and GUID logged
            ' here identify this failure point in the log.
            TGLBLog.Clear()
            TGLBLog.fldDomainUid = DomainInfo.DomainUid
            TGLBLog.fldUserId = 0
            TGLBLog.fldExecutable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TGLBLog.fldClassName = "BGLBConvert"
            TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString
            TGLBLog.fldTypeCd = "EXCEPTION"
            TGLBLog.fldException = New GLBExceptionBase(ex)
            TGLBLog.fldUniqueLocation = New Guid("{A661C9C3-09FB-41C3-8E05-94BEE2EF5394}")
            TGLBLog.fldMessage = "Exception occurred"
            TGLBLog.fldPosition = vPosition
            BGLBLogExt.Log(pException)

            ' The exception is stored in pException and the code is set to -1, so callers test
            ' ReturnCode rather than catching.
            pException = New GLBExceptionBase(ex)
            vRetCode.ReturnCode = -1
        End Try

        Return vRetCode
    End Function

    ''' <summary>
    ''' Reverses EncryptBytes using the same source-dependent key and IV. The output buffer is left
    ''' longer than the plaintext. A return code of 0 means success, -1 means an exception, and any
    ''' non-zero code triggers the logging in the Finally block.
    ''' </summary>
    Private Shared Function DecryptBytes(pEncryptionSource As TGLBEncryptionSourceEnum, pEncryptedBytes() As Byte, pKey As String, ByRef pDecryptedBytes() As Byte, ByRef pException As GLBExceptionBase) As GLBReturnCode
        Dim vRetCode As New GLBReturnCode
        Dim vException As GLBExceptionBase = Nothing
        Dim vPosition As String = "?.?"
        Dim vKey(256) As Byte
        Dim vCSStream As System.Security.Cryptography.CryptoStream
        Dim vRijndaelCryptoService As System.Security.Cryptography.RijndaelManaged
        Dim vICryptoTransformDecryptService As ICryptoTransform = Nothing
        Dim vIV(32) As Byte
        Dim vKeyIV(16) As Byte
        Dim vLenError As Byte = 0
        Dim vIV2() As Byte = Nothing
        Dim vMem As MemoryStream
        Dim vPos As Integer = 0

        Try
            vPosition = "1.0"
            If vRetCode.ReturnCode = 0 Then
                vPosition = "1.1"

                vRijndaelCryptoService = New Security.Cryptography.RijndaelManaged
                vRijndaelCryptoService.Mode = CipherMode.CBC

                Select Case pEncryptionSource
                    Case TGLBEncryptionSourceEnum.File
                        CalculateKeyFile(pKey, vKeyIV, vKey)
                    Case TGLBEncryptionSourceEnum.Common
                        CalculateKeyString(pKey, vKeyIV, vKey)
                End Select
                ' Any source other than File or Common leaves the key at an invalid size, so this
                ' call throws into the catch block.
                vICryptoTransformDecryptService = vRijndaelCryptoService.CreateDecryptor(vKey, vKeyIV)
            End If

            If vRetCode.ReturnCode = 0 Then
                vPosition = "1.2"

                'Decryption
                vMem = New MemoryStream(pEncryptedBytes)
                vCSStream = New CryptoStream(vMem, vICryptoTransformDecryptService, CryptoStreamMode.Read)
                ' The buffer is one byte longer than the ciphertext and starts zeroed. Padding
                ' removal makes the plaintext shorter than this, so zeros are left after it, which
                ' DecryptPassword trims.
                ReDim pDecryptedBytes(pEncryptedBytes.Length)
                vCSStream.Read(pDecryptedBytes, 0, pEncryptedBytes.Length - 1)
                vMem.Close()

                vCSStream.Close()
            End If

        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
            vRetCode.ReturnCode = -1
        Finally
            ' Runs whether or not an exception occurred. On any non-zero code above -100, it calls
            ' Session.AbortTrans and logs an EXCEPTION entry for -1 or an ERROR entry otherwise.
            If vRetCode.ReturnCode > -100 Then
                If vRetCode.ReturnCode <> 0 Then
                    Session.AbortTrans()
                    TGLBLog.Clear()
                    TGLBLog.fldDomainUid = DomainInfo.DomainUid
                    TGLBLog.fldUserId = 0
                    TGLBLog.fldExecutable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    TGLBLog.fldClassName = "BGLBConvert"
                    TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString
                    If vRetCode.ReturnCode = -1 Then
                        TGLBLog.fldTypeCd = "EXCEPTION"
                        TGLBLog.fldException = pException.Exception
                        TGLBLog.fldMessage = "Exception occurred"
                    Else
                        TGLBLog.fldTypeCd = "ERROR"
                        TGLBLog.fldMessage = "Error occurred"
                    End If
                    TGLBLog.fldUniqueLocation = New Guid("{9B31F9C5-698F-4165-9576-337B54EABDAB}")
                    TGLBLog.fldPosition = vPosition
                    TGLBLog.fldInfo = ""
                    ' Writes the prepared log record. The GUID set above separates this logging
                    ' point from the one in EncryptBytes.
                    BGLBLogExt.Log(pException)
                End If
            End If
        End Try

        Return vRetCode
    End Function

#End Region


End Class
End Namespace
