Imports MibeVan.COMMON
Imports Xunit

Public Class SmartTagTests

    <Fact>
    Public Sub TagsAreParsedAndComposed()
        Dim lTag As New GLBSmartTag("Cmd=Open|Path=a=b")
        ' Only the first equals sign splits a pair, so the value keeps "a=b".
        Assert.Equal("a=b", lTag.GetSmartTag("Path"))
        ' Composing ends every pair with a bar, including the last. An empty tag composes to an
        ' empty string.
        Assert.Equal("Cmd=Open|Path=a=b|", lTag.SmartTag)
        Assert.Equal(String.Empty, New GLBSmartTag().SmartTag)
    End Sub

End Class
