' Wraps serial-port and TCP devices behind the app's GLBDevice base. SerialDeviceClass owns one
' SerialPort and its GLBSerialParameters. SerialDeviceOpen attaches one of three DataReceived
' readers, chosen by HandlerType, and each reader raises a string event with the cleaned value.
' Failures come back three ways: a negative Int16 code, a GLBExceptionBase out-parameter and an
' error event. The outer class listens to its SerialDevice and stores each value in ReceivedData,
' which notifies listeners. TCPDeviceClass opens a connection per request, sends ASCII text and
' collects the reply. Parameters should be set before opening, and opening always runs the close
' path first.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports WellaVan.ENUMS

Public Class GLBDeviceCommunication
    Inherits GLBDevice
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so the Handles clause below follows whatever SerialDeviceClass is
    ''' assigned through SerialDevice; replacing the instance moves the subscription to the new one.
    ''' </summary>
    Private WithEvents pvSerialDevice As SerialDeviceClass
    Private WithEvents pvTCPDevice As TCPDeviceClass

    Private pvReceivedData As String

    Public Property SerialDevice As SerialDeviceClass

        Get
            Return pvSerialDevice
        End Get
        Set(pValue As SerialDeviceClass)
            pvSerialDevice = pValue
            NotifyPropertyChanged("SerialDevice")
        End Set
    End Property
    Public Property TCPDevice() As TCPDeviceClass

        Get
            Return pvTCPDevice
        End Get
        Set(ByVal pValue As TCPDeviceClass)
            pvTCPDevice = pValue
            NotifyPropertyChanged("TCPDevice")
        End Set
    End Property
    ''' <summary>
    ''' Holds the last value delivered by the serial reader; the setter calls NotifyPropertyChanged
    ''' without comparing to the old text.
    ''' </summary>
    Public Property ReceivedData As String
        Get
            Return pvReceivedData
        End Get
        Set(value As String)
            pvReceivedData = value
            NotifyPropertyChanged("ReceivedData")
        End Set
    End Property

    Public Overrides Sub Clear()

    End Sub

    ''' <summary>
    ''' Runs on the thread that raised the serial event; for the SerialPort readers that is the
    ''' port's DataReceived thread, not the UI thread.
    ''' </summary>
    Private Sub SerialDevice_DataReceived(pReceivedData As String) Handles pvSerialDevice.SerialDeviceDataReceivedEvent
        ReceivedData = pReceivedData
    End Sub


    ''' <summary>
    ''' Each read ends by raising SerialDeviceDataReceivedEvent with the cleaned text, while
    ''' failures raise SerialDeviceErrorReceivedEvent with a negative code.
    ''' </summary>
    Public Class SerialDeviceClass
        Public Event SerialDeviceDataReceivedEvent(pReceivedData As String)
        ''' <summary>
        ''' Codes raised here: -1 for open failures, reader exceptions and port line errors, -2 for
        ''' close failures, and -100 when the continuous reader finds the port closed.
        ''' </summary>
        Public Event SerialDeviceErrorReceivedEvent(pReturnCode As Int16, pExceptionMessage As String)
        Public Property SerialPort As SerialPort
            Get
                Return pvSerialPort
            End Get
            Set(value As SerialPort)
                pvSerialPort = value
            End Set
        End Property

        Public Property SerialDeviceParameters As GLBSerialParameters
            Get
                Return pvDeviceParameters
            End Get
            Set(value As GLBSerialParameters)
                ' The parameters are stored even when they are not applied. With no SerialPort or
                ' a blank Portname, the port keeps its current settings, and InitSerialPort later
                ' reapplies the stored values to a new port.
                pvDeviceParameters = value
                If SerialPort IsNot Nothing Then

                    If value.Portname <> String.Empty Then

                        SerialPort.PortName = value.Portname
                        SerialPort.BaudRate = value.BaudRate
                        SerialPort.DataBits = value.DataBits
                        SerialPort.StopBits = value.StopBits
                        SerialPort.Parity = value.Parity
                        SerialPort.Handshake = value.Handshake
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' False when there is no SerialPort, because the getter then falls through to the Boolean
        ''' default.
        ''' </summary>
        Public ReadOnly Property IsOpen As Boolean
            Get
                If SerialPort IsNot Nothing Then
                    Return SerialPort.IsOpen
                End If
            End Get
        End Property
        ''' <summary>
        ''' The opposite of IsOpen, except that it is True when there is no SerialPort.
        ''' </summary>
        Private ReadOnly Property IsClosed As Boolean
            Get
                IsClosed = True
                If SerialPort IsNot Nothing Then
                    IsClosed = Not SerialPort.IsOpen
                End If
                Return IsClosed
            End Get
        End Property

        Private pvDeviceParameters As GLBSerialParameters
        Private WithEvents pvSerialPort As SerialPort
        Private Property StartChar As Char
        Private Property EndChar As Char
        ''' <summary>
        ''' The port is created before the parameters are assigned so that the setter can copy the
        ''' settings onto it.
        ''' </summary>
        Sub New()
            Dim xException As New GLBExceptionBase
            SerialPort = New SerialPort
            SerialDeviceParameters = New GLBSerialParameters
            Dim xReturnCode As Int16 = Constructor(xException)
        End Sub
        Public Sub New(pDeviceParam As GLBTypeBase, ByRef pException As GLBExceptionBase)
            SerialPort = New SerialPort
            ' pDeviceParam is converted implicitly to GLBSerialParameters, so at run time it must
            ' be one, or the conversion throws.
            SerialDeviceParameters = pDeviceParam
            Dim xReturnCode As Int16 = Constructor(pException)
        End Sub
        ''' <summary>
        ''' Returns 0 and leaves pException untouched; both constructors call it once the port and
        ''' parameters exist.
        ''' </summary>
        Public Function Constructor(ByRef pException As GLBExceptionBase) As Int16
            Dim xReturnCode As Int16
            Return xReturnCode
        End Function

        ''' <summary>
        ''' Pushes the parameters onto the current SerialPort through the SerialDeviceParameters
        ''' setter. It is used after a new port is created in the open and close paths.
        ''' </summary>
        Public Sub InitSerialPort(pDeviceParameters As GLBSerialParameters)
            SerialDeviceParameters = pDeviceParameters
        End Sub


        ''' <summary>
        ''' Returns 0 on success or -1 on failure. The order matters: the close path runs first,
        ''' detaching the reader for the current HandlerType and swapping an open port for a fresh
        ''' configured one. Only then is the port opened and a reader attached. StartChar and
        ''' EndChar are copied only for the two framed modes; the default reader does not use them.
        ''' </summary>
        Public Function SerialDeviceOpen(ByRef pException As GLBExceptionBase) As Int16
            Dim xReturnCode As Int16
            Try
                If SerialPort Is Nothing Then
                    SerialPort = New SerialPort
                    Call InitSerialPort(SerialDeviceParameters)
                End If
                Call SerialDeviceClose(pException)
                SerialPort.Open()
                Select Case SerialDeviceParameters.HandlerType
                    Case GLBDataReceivedEnum.cContinuous
                        StartChar = SerialDeviceParameters.StartChar
                        EndChar = SerialDeviceParameters.EndChar
                        AddHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveContinuous
                    Case GLBDataReceivedEnum.cFixed
                        StartChar = SerialDeviceParameters.StartChar
                        EndChar = SerialDeviceParameters.EndChar
                        AddHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveFixed
                    Case Else
                        AddHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveDefault
                End Select

            Catch ex As Exception
                ' On failure the reader is detached again and the port closed, so a later open
                ' starts without a stale handler; pException carries the cause.
                Select Case SerialDeviceParameters.HandlerType
                    Case GLBDataReceivedEnum.cContinuous
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveContinuous
                    Case GLBDataReceivedEnum.cFixed
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveFixed
                    Case Else
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveDefault
                End Select
                Call SerialPort.Close()
                pException = New GLBExceptionBase(ex)
                xReturnCode = -1
                RaiseEvent SerialDeviceErrorReceivedEvent(xReturnCode, ex.Message)
            End Try
            Return xReturnCode
        End Function

        ''' <summary>
        ''' Returns 0 on success or -2 on failure, with an error event on failure. When the port is
        ''' open, the caller is blocked for one second before the port is closed; a fresh port with
        ''' the same settings takes the closed one's place, so the device can be opened again.
        ''' </summary>
        Public Function SerialDeviceClose(ByRef pException As GLBExceptionBase) As Int16
            Dim xReturnCode As Int16
            Try
                Select Case SerialDeviceParameters.HandlerType
                    Case GLBDataReceivedEnum.cContinuous
                        ' RemoveHandler does nothing when the reader was never attached, so
                        ' closing works on a port that was never opened.
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveContinuous
                    Case GLBDataReceivedEnum.cFixed
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveFixed
                    Case Else
                        RemoveHandler SerialPort.DataReceived, AddressOf SerialDeviceDataReceiveDefault
                End Select

                If SerialPort.IsOpen Then
                    SerialPort.DiscardInBuffer()
                    Threading.Thread.Sleep(1000)
                    SerialPort.Close()
                    SerialPort.Dispose()
                    ' The port is disposed and replaced rather than reopened. Because pvSerialPort
                    ' is WithEvents, the ErrorReceived handler moves to the new port, but a
                    ' DataReceived reader must be attached again by SerialDeviceOpen.
                    SerialPort = New SerialPort
                    InitSerialPort(SerialDeviceParameters)
                End If
            Catch ex As Exception
                pException = New GLBExceptionBase(ex)
                xReturnCode = -2
                RaiseEvent SerialDeviceErrorReceivedEvent(xReturnCode, ex.Message)
            End Try
            Return xReturnCode
        End Function

        ''' <summary>
        ''' Leaves SerialPort as Nothing. SerialDeviceOpen rebuilds a port in that case, and
        ''' meanwhile IsOpen reports False and IsClosed True.
        ''' </summary>
        Private Sub SerialDeviceClosePort()
            If Not SerialPort Is Nothing Then
                SerialPort.Dispose()
                SerialPort = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Opens the port on demand before writing. Returns 0 after a write, the open code -1 when
        ''' opening fails and nothing is written, or -3 if an exception escapes; only a failed open
        ''' raises the error event. The text is written with the port's Encoding.
        ''' </summary>
        Public Function SerialDeviceWrite(pSentValue As String, ByRef pException As GLBExceptionBase) As Int16
            Dim xReturnCode As Int16
            Try
                If SerialPort.IsOpen = False Then
                    xReturnCode = SerialDeviceOpen(pException)
                End If
                If SerialPort.IsOpen Then
                    Call SerialPort.Write(pSentValue)
                End If
            Catch ex As Exception
                pException = New GLBExceptionBase(ex)
                xReturnCode = -3
            End Try
            Return xReturnCode
        End Function

        ''' <summary>
        ''' Default reader: keeps calling ReadExisting with 100 ms pauses until no bytes are
        ''' waiting, so a burst that arrives with short gaps becomes one value.
        ''' </summary>
        Private Sub SerialDeviceDataReceiveDefault(sender As Object, e As SerialDataReceivedEventArgs)
            Dim sdReadBuffer As String = String.Empty
            Dim wReceivedValue As String = String.Empty

            While SerialPort.BytesToRead > 0
                Dim wChar As String = SerialPort.ReadExisting
                sdReadBuffer += wChar
                Threading.Thread.Sleep(100)
            End While
            For Each vChar As Char In sdReadBuffer
                ' Keeps only characters above code 33, which drops space, '!' and all control
                ' characters such as CR and LF. For example, "AB 12" followed by CR LF becomes
                ' "AB12".
                If Asc(vChar) > 33 Then
                    wReceivedValue += vChar
                End If
            Next
            ' Input that arrived after the loop ended is thrown away, so each event delivers at
            ' most one burst.
            SerialPort.DiscardInBuffer()
            RaiseEvent SerialDeviceDataReceivedEvent(wReceivedValue)
        End Sub
        ''' <summary>
        ''' Reads byte by byte and drops every StartChar and EndChar. Once a frame has begun it waits
        ''' for its remaining bytes; a call that finds no bytes returns at once. After EndChar the
        ''' rest of the buffer is thrown away. Example: with "&lt;" and "&gt;", bytes "&lt;0123&gt;"
        ''' give "0123".
        ''' </summary>
        Private Sub SerialDeviceDataReceiveFixed(sender As Object, e As SerialDataReceivedEventArgs)
            Dim vTextToFormNumber As String = ""
            Dim vBtChar As Integer
            Dim vNoEndSigne As Boolean = True

            ' After a nonzero byte the loop goes on even with an empty buffer, and ReadByte then
            ' blocks until the next byte comes; after a zero byte it continues only while bytes
            ' are already waiting.
            While vNoEndSigne AndAlso (SerialPort.BytesToRead > 0 OrElse vBtChar <> 0)
                vBtChar = SerialPort.ReadByte
                If vBtChar <> Asc(StartChar) And vBtChar <> Asc(EndChar) Then vTextToFormNumber = vTextToFormNumber & Chr(vBtChar).ToString
                If vBtChar = Asc(EndChar) Then vNoEndSigne = False : SerialPort.DiscardInBuffer()
            End While
            ' Without EndChar nothing is raised and the collected text is lost; the next event
            ' starts a new frame from empty.
            If vNoEndSigne Then Return
            Dim xValue As String = vTextToFormNumber
            RaiseEvent SerialDeviceDataReceivedEvent(xValue)
            If IsClosed Then
                Threading.Thread.Sleep(1000)
                SerialPort.Close()
            End If
            Return
        End Sub
        ''' <summary>
        ''' Continuous reader, one frame per call. ReadTo blocks until EndChar arrives and consumes
        ''' it without returning it, and every StartChar is then removed; with '&lt;' and '&gt;',
        ''' the bytes "&lt;0123&gt;" give "0123". Bytes after EndChar stay buffered for later reads.
        ''' A read exception, such as a timeout, raises code -1.
        ''' </summary>
        Private Sub SerialDeviceDataReceiveContinuous(sender As Object, e As SerialDataReceivedEventArgs)
            Dim xData As String
            Dim pReceivedData As String = String.Empty
            Dim xNoEndSigne As Boolean = True
            Dim valuesToFormNumber As String = String.Empty
            Dim vBtChar As Integer = 0
            Try
                If IsOpen Then
                    xData = SerialPort.ReadTo(CStr(EndChar))
                    For Each xChar As Char In xData
                        If xChar <> StartChar Then
                            pReceivedData += xChar
                        End If
                    Next
                    RaiseEvent SerialDeviceDataReceivedEvent(pReceivedData)
                    xNoEndSigne = False
                Else
                    RaiseEvent SerialDeviceErrorReceivedEvent(-100, "Device not open")
                End If
            Catch ex As Exception
                RaiseEvent SerialDeviceErrorReceivedEvent(-1, ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Wired by Handles, so it stays attached across the port replacements in
        ''' SerialDeviceClose. Every line error maps to code -1, with a text naming the SerialError
        ''' kind.
        ''' </summary>
        Private Sub SerialDeviceErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs) Handles pvSerialPort.ErrorReceived
            Select Case e.EventType
                Case SerialError.Frame
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, "serialPort ErrorReceived [The hardware detected a framing error.]")
                Case SerialError.Overrun
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, "serialPort ErrorReceived [A character-buffer overrun has occurred. The next character is lost.]")
                Case SerialError.RXOver
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, "serialPort ErrorReceived [An input buffer overflow has occurred. There is either no room in the input buffer, or a character was received after the end-of-file (EOF) character.]")
                Case SerialError.RXParity
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, "serialPort ErrorReceived [The hardware detected a parity error.]")
                Case SerialError.TXFull
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, "serialPort ErrorReceived [The application tried to transmit a character, but the output buffer was full.]")
                Case Else
                    RaiseEvent SerialDeviceErrorReceivedEvent(-1, String.Format("serialPort ErrorReceived [{0}]", e.EventType))
            End Select
        End Sub

    End Class
    ''' <summary>
    ''' Handles short-lived exchanges with one device address: each TCPDevice_Sent connects if
    ''' needed, sends, reads the reply and then drops the connection.
    ''' </summary>
    Public Class TCPDeviceClass
        Public Event DeviceException(sender As Object, pException As GLBExceptionBase)
        Private Property TCPClient As TcpClient
        Public Property DeviceIp As String
        Public Property DevicePort As Integer
        ''' <summary>
        ''' Connects at once and records the address only after Connect succeeds. DeviceException is
        ''' raised inside the constructor, before any caller can attach a handler, so a failure
        ''' reaches the caller through pException. With no recorded address, later sends do nothing
        ''' and return 0.
        ''' </summary>
        Public Sub New(pIpAdress As String, pPort As Integer, ByRef pException As GLBExceptionBase)
            Try
                TCPClient = New TcpClient
                TCPClient.Connect(pIpAdress, pPort)
                DeviceIp = pIpAdress
                DevicePort = pPort
            Catch ex As Exception
                pException = New GLBExceptionBase(ex)
                RaiseEvent DeviceException(Me, New GLBExceptionBase(ex))
            End Try
        End Sub

        ''' <summary>
        ''' True when a connected client already exists or a new one connects; False when the
        ''' address or port is unset. Exceptions from Connect are not caught here and reach the
        ''' caller.
        ''' </summary>
        Private Function TCPDevice_Connect() As Boolean
            TCPDevice_Connect = False
            If DeviceIp <> String.Empty AndAlso DevicePort <> 0 Then
                If TCPClient Is Nothing OrElse Not TCPClient.Connected Then
                    TCPClient = New TcpClient
                    TCPClient.Connect(DeviceIp, DevicePort)
                    If TCPClient.Connected Then
                        TCPDevice_Connect = True
                    Else
                        TCPDevice_Connect = False
                    End If
                Else
                    TCPDevice_Connect = True
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns 0, or -1 when the send fails; errors surface through DeviceException. Characters
        ''' outside ASCII are sent as "?". pResponse gets what the device answers until it closes
        ''' the connection or is silent for a second.
        ''' </summary>
        Public Function TCPDevice_Sent(pTCPString As String, ByRef pResponse As String) As Int16
            TCPDevice_Sent = 0
            pResponse = String.Empty
            Try
                If TCPDevice_Connect() Then
                    Dim xNetworkStream As NetworkStream = TCPClient.GetStream
                    If xNetworkStream.CanWrite Then

                        Dim sendBytes = Text.Encoding.ASCII.GetBytes(pTCPString)
                        xNetworkStream.Write(sendBytes, 0, sendBytes.Length)
                        ' Shutting down the send side tells the device that the request is
                        ' complete. A device that replies and then closes ends the read loop with
                        ' a zero-byte Read.
                        TCPClient.Client.Shutdown(SocketShutdown.Send)
                        xNetworkStream.ReadTimeout = 1000
                        Dim xBuffer(1023) As Byte
                        Dim xCount As Integer = 1
                        While xCount > 0
                            Try
                                ' An IOException, which a read timeout raises, is treated as the
                                ' end of the reply.
                                xCount = xNetworkStream.Read(xBuffer, 0, xBuffer.Length)
                            Catch ex As IO.IOException
                                xCount = 0
                            End Try
                            pResponse &= Text.Encoding.ASCII.GetString(xBuffer, 0, xCount)
                        End While
                    End If
                    ' The client is closed and cleared after each exchange, so the next call
                    ' reconnects through TCPDevice_Connect.
                    TCPClient.Close()
                    TCPClient = Nothing
                End If

            Catch ex As Exception
                TCPDevice_Sent = -1
                RaiseEvent DeviceException(Me, New GLBExceptionBase(ex))
            End Try
        End Function

    End Class
End Class
