Imports MibeVan.COMMON
Imports Xunit
Imports ConversionType = MibeVan.COMMON.GLBConvert.ConversionType

Public Class ConvertTests

    <Fact>
    Public Sub EachConversionTypeGoesRoundTrip()
        ' There is one sample value for each conversion type. The N string kinds use non-ASCII
        ' letters, so their encoding must keep characters beyond ASCII.
        Dim lValues As New Dictionary(Of ConversionType, Object) From {
            {ConversionType.Boolean, True}, {ConversionType.ByteArray, New Byte() {1, 2, 3}},
            {ConversionType.DateCust, New Date(2024, 2, 29)}, {ConversionType.DateTime, New Date(2024, 2, 29, 13, 45, 7)},
            {ConversionType.Integer, -123456}, {ConversionType.Long, 9876543210L}, {ConversionType.Short, CShort(-12)},
            {ConversionType.Decimal, 1234.5678D}, {ConversionType.Coordinate, -4.25D},
            {ConversionType.String, "abc"}, {ConversionType.LString, "abc"}, {ConversionType.MLString, "abc"},
            {ConversionType.MString, "abc"}, {ConversionType.VOList, "1;2"}, {ConversionType.Email, "a@b.c"},
            {ConversionType.Enum, "E1"}, {ConversionType.Recipe, "R"}, {ConversionType.NString, "äöü"},
            {ConversionType.LNString, "äöü"}, {ConversionType.MLNString, "äöü"}, {ConversionType.MNString, "äöü"},
            {ConversionType.Pointer, "ART|7"}}
        For Each lPair In lValues
            ' Assert.Equal compares byte arrays element by element, so the ByteArray case passes
            ' on content rather than on reference.
            Assert.Equal(lPair.Value, GLBConvert.ConvertFromByteArray(lPair.Key, GLBConvert.ConvertToByteArray(lPair.Key, lPair.Value)))
        Next
    End Sub

    <Fact>
    Public Sub PasswordIsEncryptedAndDecryptedWithItsKeyPrefix()
        ' The key is 32 characters, built from a short prefix padded with zeros. It is placed in
        ' front of the plain text given to the Password conversion.
        Dim lKey As String = "12ART7".PadRight(32, "0"c)
        Dim lEncrypted As Byte() = GLBConvert.ConvertToByteArray(ConversionType.Password, lKey & "s3cret!")
        ' The encrypted bytes must not contain the plain text.
        Assert.DoesNotContain("s3cret", Text.Encoding.ASCII.GetString(lEncrypted))
        ' The stored form is the key in ASCII followed by the encrypted bytes. NullableBinary
        ' reads that whole buffer and must return the original text.
        Dim lStored As Byte() = Text.Encoding.ASCII.GetBytes(lKey).Concat(lEncrypted).ToArray
        Assert.Equal("s3cret!", GLBConvert.ConvertFromByteArray(ConversionType.NullableBinary, lStored))
    End Sub

    <Fact>
    Public Sub EmptyDateWithDefaultIndicatorTIsToday()
        ' A single zero byte counts as an empty date. With the default flag on and the indicator
        ' "T", the result is today's date.
        Assert.Equal(Date.Today, GLBConvert.ConvertFromByteArray(ConversionType.DateCust, New Byte() {0}, True, "T"))
    End Sub

End Class
