Imports WellaVan
Imports WellaVan.TYPES
Imports Xunit

Public Class RegistryTests

    <Fact>
    Public Sub ClientIdsCarryTheirTagAndThread()
        ' The thread number is taken modulo 32767. A managed thread id of 40000, for example,
        ' becomes 7233.
        Dim lThread As Integer = Threading.Thread.CurrentThread.ManagedThreadId Mod Int16.MaxValue
        For Each lTagged In {Tuple.Create(GLBDomainInfo.GetClientId(), "LA"), Tuple.Create(GLBDomainInfo.GetClientIdApp(), "EB"), Tuple.Create(GLBDomainInfo.GetClientIdLogging(), "BB")}
            Dim lId As Byte() = lTagged.Item1
            ' The id has 16 bytes: twelve zeros, then the two-letter ASCII tag in bytes 12 and 13,
            ' then the thread number with its high byte first in bytes 14 and 15.
            Assert.Equal(16, lId.Length)
            Assert.All(lId.Take(12), Sub(b) Assert.Equal(0, b))
            Assert.Equal(lTagged.Item2, Text.Encoding.ASCII.GetString(lId, 12, 2))
            Assert.Equal(lThread, lId(14) * 256 + lId(15))
        Next
    End Sub

    <Fact>
    Public Sub ErrorAndStatusRegistriesKeepTheFirstEntryOfAKey()
        Dim lErrors As New GLBErrorDescriptionType
        Assert.Equal(0S, lErrors.AddErrorInfo("{E1}", "Short", "Long help"))
        ' A second add under the same key returns -1, and the description and help of the first
        ' entry stay in place.
        Assert.Equal(-1S, lErrors.AddErrorInfo("{E1}", "Other", "Other help"))
        Assert.Equal("Long help", lErrors.GetInfo("{E1}").Help)
        Assert.Equal("Short", lErrors.GetInfo("{E1}").ErrorDescription)
        ' A key that was never added gives Nothing.
        Assert.Null(lErrors.GetInfo("{E2}"))

        Dim lStatus As New GLBStatusDescriptionType
        Assert.Equal(0S, lStatus.AddErrorInfo(7S, "Saved", "help"))
        Assert.Equal(-1S, lStatus.AddErrorInfo(7S, New GLBStatusInfoType With {.StatusDescription = "Other"}))
        ' A status added under the Short key 7 is found by the string "7".
        Assert.Equal("Saved", lStatus.GetInfo("7").StatusDescription)
        ' AddCommandValue forms "name=value" followed by the "|#|" separator.
        Assert.Equal("Mode=2|#|", GLBStatusBarType.AddCommandValue("Mode", "2"))
    End Sub

    <Fact>
    Public Sub LogEntryFromAnExceptionHoldsItsMessages()
        ' The entry keeps the outer message, the inner exception's message and the exception type
        ' code.
        Dim lEntry As New BASE.TGLBLogBase(New InvalidOperationException("outer", New Exception("inner")))
        Assert.Equal("outer", lEntry.fldExMessage)
        Assert.Equal("inner", lEntry.fldExInner)
        Assert.Equal(CD.CDLogType.cException, lEntry.fldTypeCd)
    End Sub

End Class
