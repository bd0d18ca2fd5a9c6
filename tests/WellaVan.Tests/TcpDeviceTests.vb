Imports System.Net
Imports System.Net.Sockets
Imports WellaVan
Imports WellaVan.DEVICES
Imports Xunit

Public Class TcpDeviceTests

    ''' <summary>
    ''' Plays the device on 127.0.0.1: reads what one connection sends, answers pReply, closes.
    ''' </summary>
    Private Shared Function Listen(pReply As String, ByRef pPort As Integer) As Task(Of String)
        Dim lListener As New TcpListener(IPAddress.Loopback, 0)
        lListener.Start()
        ' The system-chosen port is handed back through pPort before anything connects, so the
        ' caller can configure the device with it.
        pPort = CType(lListener.LocalEndpoint, IPEndPoint).Port
        Return Task.Run(Function()
                            Using lClient As TcpClient = lListener.AcceptTcpClient(), lStream As NetworkStream = lClient.GetStream()
                                ' The listener stops after the first accept, so only one
                                ' connection is served.
                                lListener.Stop()
                                ' ReadToEnd returns only when the peer ends its sending side, and
                                ' only then is the reply written. A client waiting for an answer
                                ' must therefore finish sending first, as the "OK" response of the
                                ' print test requires.
                                Dim lReceived As String = New IO.StreamReader(lStream, Text.Encoding.ASCII).ReadToEnd()
                                Dim lReply As Byte() = Text.Encoding.ASCII.GetBytes(pReply)
                                lStream.Write(lReply, 0, lReply.Length)
                                Return lReceived
                            End Using
                        End Function)
    End Function

    <Fact>
    Public Sub LabelPrintedOverTcpReachesThePrinterAndGivesItsAnswer()
        Dim lPort As Integer
        Dim lPrinter = Listen("OK", lPort)
        Dim lException As GLBExceptionBase = Nothing
        Dim lResponse As String = Nothing
        Dim lParameters As New GLBTCPParameters With {.IpAddress = "127.0.0.1", .IpPort = lPort}
        ' The call returns 0, and lResponse receives the listener's reply.
        Assert.Equal(0S, New DevicePrinter().Print(lParameters, "^XA label ^XZ", "TCP", lResponse, lException))
        ' The listener task must finish within 5 seconds; its result is the text the printer
        ' received.
        Assert.True(lPrinter.Wait(5000))
        Assert.Equal("^XA label ^XZ", lPrinter.Result)
        Assert.Equal("OK", lResponse)
    End Sub

    <Fact>
    Public Sub EANCodeWrittenOverTcp()
        Dim lPort As Integer
        ' The EAN writer is given an empty reply.
        Dim lDevice = Listen(String.Empty, lPort)
        Dim lWriter As New GLBDeviceTCPIP
        lWriter.TCPParameters.IpAddress = "127.0.0.1"
        lWriter.TCPParameters.IpPort = lPort
        Assert.Equal(0S, lWriter.WriteEANCode("4006381333931"))
        Assert.True(lDevice.Wait(5000))
        ' The TCP frame is the same as on the serial port: character 2, "RS1307", the code, then
        ' CR LF.
        Assert.Equal(ChrW(2) & "RS1307" & "4006381333931" & vbCrLf, lDevice.Result)
    End Sub

    <Fact>
    Public Sub SendToAClosedPortFailsAndReportsIt()
        ' The port is taken and released at once, so nothing listens on it, and the connection
        ' attempt fails with -1.
        Dim lListener As New TcpListener(IPAddress.Loopback, 0)
        lListener.Start()
        Dim lPort As Integer = CType(lListener.LocalEndpoint, IPEndPoint).Port
        lListener.Stop()
        Dim lWriter As New GLBDeviceTCPIP
        lWriter.TCPParameters.IpAddress = "127.0.0.1"
        lWriter.TCPParameters.IpPort = lPort
        Assert.Equal(-1S, lWriter.WriteEANCode("4006381333931"))
    End Sub

End Class
