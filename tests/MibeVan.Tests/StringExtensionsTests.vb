Imports MibeVan.Extensions
Imports Xunit

Public Class StringExtensionsTests

    <Fact>
    Public Sub TextIsChoppedCheckedAndCleaned()
        ' With a limit of 8, "Hello" plus "..." fills the 8 characters. Text within the limit
        ' comes back unchanged.
        Assert.Equal("Hello...", "Hello world".Chop(8))
        Assert.Equal("Hello!", "Hello!".Chop(8))
        Assert.True("info@example.com".IsValidEmailFormat)
        Assert.False("info@example".IsValidEmailFormat)
        ' Characters not allowed in file names become underscores.
        Assert.Equal("a_b", "a/b".RemoveInvalidFileNameCharacters)
    End Sub

End Class
