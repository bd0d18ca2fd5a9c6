Imports System.Collections.Concurrent
Imports WellaVan
Imports WellaVan.DEVICES
Imports WellaVan.ENUMS
Imports Xunit

Public Class SerialDeviceTests

    Private Shared Function Parameters(pPort As String, pMode As GLBDataReceivedEnum) As GLBSerialParameters
        ' 9600 baud, with frames opening at "<" and closing at ">".
        Return New GLBSerialParameters With {.Portname = pPort, .BaudRate = 9600, .HandlerType = pMode, .StartChar = "<"c, .EndChar = ">"c}
    End Function

    ''' <summary>
    ''' In cDefault the value keeps its delimiters but loses the space and the CR LF. In cFixed and
    ''' cContinuous only the text between the delimiters is raised.
    ''' </summary>
    <Theory>
    <InlineData(GLBDataReceivedEnum.cDefault, "<12 34>" & vbCrLf, "<1234>")>
    <InlineData(GLBDataReceivedEnum.cFixed, "<0123>", "0123")>
    <InlineData(GLBDataReceivedEnum.cContinuous, "<12.5>", "12.5")>
    Public Sub ScannerRaisesEachFramedValue(pMode As GLBDataReceivedEnum, pFrame As String, pValue As String)
        Using lPty As New PtyPair
            Dim lException As GLBExceptionBase = Nothing
            Dim lValues As New BlockingCollection(Of String)
            Dim lScanner As New GLBDeviceScanner(Parameters(lPty.PortA, pMode), lException)
            Assert.Null(lException)
            AddHandler lScanner.DataReceivedEvent, Sub(pData) lValues.Add(pData)
            ' The second round sends the same frame again and must yield the same value, so
            ' nothing may remain from the first frame.
            For Each lRound In {1, 2}
                lPty.Write(pFrame)
                ' The event is raised only after the write, because RaiseDataReceived waits until
                ' bytes are waiting to be read.
                PtyPair.RaiseDataReceived(lScanner.SerialDevice.SerialPort)
                Dim lValue As String = Nothing
                ' The handler runs on another thread. The BlockingCollection passes the value
                ' across, and TryTake gives up after 5000 ms.
                Assert.True(lValues.TryTake(lValue, 5000), "no value in round " & lRound)
                Assert.Equal(pValue, lValue)
            Next
            ' The port is closed before PtyPair ends the pty pair.
            lScanner.SerialDevice.SerialDeviceClose(lException)
        End Using
    End Sub

    <Fact>
    Public Sub WeighingBridgeHandsOnEachReading()
        Using lPty As New PtyPair
            Dim lException As GLBExceptionBase = Nothing
            Dim lReadings As New BlockingCollection(Of String)
            Dim lBridge As New GLBDeviceWeighingBridge(Parameters(lPty.PortA, GLBDataReceivedEnum.cDefault), lException)
            Assert.Null(lException)
            ' Readings arrive as PropertyChanged notices for "ReceivedData" and, unlike the
            ' scanner in cDefault, without the delimiters.
            AddHandler lBridge.PropertyChanged, Sub(s, e) If e.PropertyName = "ReceivedData" Then lReadings.Add(lBridge.ReceivedData)
            For Each lReading In {"0012.5", "0013.0"}
                lPty.Write("<" & lReading & ">")
                PtyPair.RaiseDataReceived(lBridge.SerialDevice.SerialPort)
                Dim lValue As String = Nothing
                Assert.True(lReadings.TryTake(lValue, 5000))
                Assert.Equal(lReading, lValue)
            Next
            lBridge.SerialDevice.SerialDeviceClose(lException)
        End Using
    End Sub

    <Fact>
    Public Sub LabelPrintedOverSerialReachesThePrinter()
        Using lPty As New PtyPair
            Dim lException As GLBExceptionBase = Nothing
            Dim lTemplate As String = IO.Path.GetTempFileName()
            ' The template holds the placeholder "{0}", so the value "4711" turns it into the 8
            ' characters read below.
            IO.File.WriteAllText(lTemplate, "^A{0}^Z")
            Dim lResult As Short = New DevicePrinterSato().PrintLabel(IO.Path.GetDirectoryName(lTemplate), IO.Path.GetFileName(lTemplate),
                Parameters(lPty.PortA, GLBDataReceivedEnum.cDefault), {"4711"}, "SER", DomainInfo.DomainUid, lException)
            Assert.Equal(0S, lResult)
            Assert.Null(lException)
            Assert.Equal("^A4711^Z", lPty.Read(8))
        End Using
    End Sub

    <Fact>
    Public Sub EANCodeWrittenToSerialDeviceTwice()
        Using lPty As New PtyPair
            Dim lException As GLBExceptionBase = Nothing
            Dim lDevice As New GLBDeviceRS232
            For Each lCode In {"4006381333931", "4006381333948"}
                Assert.Equal(0S, lDevice.WriteEANCode(lPty.PortA, 9600, 0, 8, 1, lCode, lException))
                ' 22 bytes are character 2 (1), "RS1307" (6), the 13-digit code (13) and CR LF
                ' (2). The second code shows that a further write to the same port succeeds.
                Assert.Equal(ChrW(2) & "RS1307" & lCode & vbCrLf, lPty.Read(22))
            Next
        End Using
    End Sub

End Class
