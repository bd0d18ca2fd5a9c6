Imports System.IO
Imports System.Xml.Serialization
Imports DaltaDex
Imports Xunit

''' <summary>
''' The parts of the view model's jobs that load without WPF: licence file and device id, the cart
''' file, the order state text and the Informex return address.
''' </summary>
Public Class ViewModelTests

    ''' <summary>
    ''' Returns the path of a new temp file that holds pText, so the licence reader can be given a
    ''' path.
    ''' </summary>
    Private Shared Function TempFile(pText As String) As String
        Dim lPath As String = Path.GetTempFileName()
        File.WriteAllText(lPath, pText)
        Return lPath
    End Function

    <Fact>
    Public Sub LicenseFileValuesAreReadBySectionAndKey()
        ' The text is INI-like: section names in brackets, then "key=value" lines, with or without
        ' spaces around "=".
        Dim lPath As String = TempFile("[REL]" & vbCrLf & "RelationUID = R-17" & vbCrLf & "[WIUSE]" & vbCrLf & "MajorVersion=6" & vbCrLf)
        Dim lValue As String = Nothing

        ' The section lookup ignores case ("wiuse" finds [WIUSE]). A return of 0 means found, and
        ' "RelationUID = R-17" gives "R-17" without the spaces.
        Assert.Equal(0S, LicenseFunctions.GetLicenseKeyValue(lPath, "AlroRex00L", "wiuse", "MajorVersion", lValue))
        Assert.Equal("6", lValue)
        Assert.Equal(0S, LicenseFunctions.GetLicenseKeyValue(lPath, "AlroRex00L", "REL", "RelationUID", lValue))
        Assert.Equal("R-17", lValue)
        ' The optional key: missing gives a code, which ReadLicenseFile turns into False.
        Assert.Equal(-100S, LicenseFunctions.GetLicenseKeyValue(lPath, "AlroRex00L", "WIUSE", "OverruleHidePrices", lValue))
        ' A missing key resets lValue to an empty string instead of leaving the earlier "R-17".
        Assert.Equal(String.Empty, lValue)
        ' A missing file gives -1, apart from the -100 given for a missing key.
        Assert.Equal(-1S, LicenseFunctions.GetLicenseKeyValue(lPath & ".none", "AlroRex00L", "REL", "RelationUID", lValue))
    End Sub

    <Fact>
    Public Sub RequestCodeMatchesTheDeviceItWasMadeOn()
        Dim lRequestCode As String = Nothing, lOnThisDevice As String = Nothing, lOnOtherDevice As String = Nothing
        Dim lIsSame As Boolean

        ' Three request codes are made: one from the device id, one from the same id with spaces
        ' around it, and one from another id.
        LicenseFunctions.EncryptDeviceUID("SN-4711", lRequestCode)
        LicenseFunctions.EncryptDeviceUID(" SN-4711 ", lOnThisDevice)
        LicenseFunctions.EncryptDeviceUID("SN-4712", lOnOtherDevice)

        ' The spaces around the id and a lower-cased request code still count as the same device.
        Assert.Equal(0S, LicenseFunctions.CompareEncryptedDeviceUID(lOnThisDevice, lRequestCode.ToLower, lIsSame))
        Assert.True(lIsSame)
        Assert.Equal(0S, LicenseFunctions.CompareEncryptedDeviceUID(lOnOtherDevice, lRequestCode, lIsSame))
        Assert.False(lIsSame)
        ' An empty encrypted id gives -100 and leaves lIsSame False.
        Assert.Equal(-100S, LicenseFunctions.CompareEncryptedDeviceUID(String.Empty, lRequestCode, lIsSame))
        Assert.False(lIsSame)
    End Sub

    <Fact>
    Public Sub ShoppingCartsSurviveTheCartFile()
        ' One cart with two enum fields goes through XmlSerializer to text and back, the way the
        ' cart file is written.
        Dim lCarts As New TShoppingCartCollObsType
        Dim lCart As New TShoppingCartType
        lCart.Reference = "Golf 7 front"
        lCart.TSearchMethod = ENUMS.TSearchMethodEnum.VIN
        lCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.YQService
        lCarts.Add(lCart)

        Dim lSerializer As New XmlSerializer(lCarts.GetType())
        Dim lWriter As New StringWriter
        lSerializer.Serialize(lWriter, lCarts)
        Dim lRead = CType(lSerializer.Deserialize(New StringReader(lWriter.ToString)), TShoppingCartCollObsType)

        Assert.Single(lRead)
        Assert.Equal("Golf 7 front", lRead(0).Reference)
        Assert.Equal(ENUMS.TSearchMethodEnum.VIN, lRead(0).TSearchMethod)
        Assert.Equal(BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.YQService, lRead(0).TARTSearchPlatform)
    End Sub

    <Fact>
    Public Sub CompanyKeepsItsIbanPartsAndSerializesWithNothingStrings()
        Dim lTRELCompa As New DaltaDex.EXT.TRELCompaExt

        ' IbanCountry and IbanAccount are the two parts of fldIban. Setting the country keeps the
        ' account, and a one-letter "B" followed by "BE" ends at "BE", giving "BE68539007547034".
        lTRELCompa.IbanAccount = "68539007547034"
        Assert.Equal("68539007547034", lTRELCompa.IbanAccount)
        lTRELCompa.IbanCountry = "B"
        lTRELCompa.IbanCountry = "BE"

        Assert.Equal("BE", lTRELCompa.IbanCountry)
        Assert.Equal("68539007547034", lTRELCompa.IbanAccount)
        Assert.Equal("BE68539007547034", lTRELCompa.fldIban)

        Dim lFromServer As New DaltaDex.EXT.TRELCompaExt
        ' A struct with only FldName set must still serialize, with "Garage" standing as its own
        ' field between the separators.
        lFromServer.FillType(New LyScdN_PELRILIO.TRELCOMPAStruct With {.FldName = "Garage"})
        Assert.Contains("|@|Garage|@|", lFromServer.Serialize())
    End Sub

    <Fact>
    Public Sub OrderStatusTextIsTheStateDescription()
        Dim lOrder As New TOrderType
        ' The cancelled state's text is "Canceled", spelt with one l.
        lOrder.OrderStatus = BrinoDex.ENUMS.TORDOrderStateEnum.OrderStateCancelled

        Assert.Equal("Canceled", lOrder.OrderStatusText)
    End Sub

    <Fact>
    Public Sub InformexReturnAddressAnswersAndTellsDataReady()
        ' Binding to port 0 makes the system pick a free port. The listener is stopped again so
        ' the web server can take that port.
        Dim lListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        lListener.Start()
        Dim lPrefix As String = "http://localhost:" & CType(lListener.LocalEndpoint, Net.IPEndPoint).Port & "/"
        lListener.Stop()
        Dim lDataReady As New Threading.ManualResetEventSlim
        ' The handler turns each request into its reply, so "seen /result" shows that the request
        ' path reached it.
        Dim lServer As New LyBAS01W.WebServer(Function(lRequest) "seen " & lRequest.Url.AbsolutePath, lPrefix)
        AddHandler lServer.DataReady, Sub() lDataReady.Set()
        lServer.Run()

        Assert.Equal("seen /result", New Net.WebClient().DownloadString(lPrefix & "result"))
        ' DataReady must be raised within 5000 ms; Wait returns False otherwise.
        Assert.True(lDataReady.Wait(5000))
    End Sub

End Class
