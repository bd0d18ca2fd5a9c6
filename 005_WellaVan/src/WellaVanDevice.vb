' Defines devices that send a barcode frame to a label printer over TCP/IP or over a serial port.
' Both WriteEANCode methods build the same frame: ASCII STX, the fixed text "RS1307", the code,
' then CR LF. They return 0 for success and -1 for failure. GLBDeviceTCPIP reads its address from
' the TCPParameters property, which Clear resets to a new empty GLBTCPParameters. GLBDeviceRS232
' receives all port settings on each call and opens and closes a new SerialPort every time. Both
' derive from the abstract GLBDevice, which adds nothing to GLBTypeBase.
Imports System.IO.Ports

#Region " EXTERNAL DEVICES "

#Region " DEVICE BASE "

Public MustInherit Class GLBDevice
    Inherits GLBTypeBase

End Class

#End Region

#Region " DEVICES "

Namespace DEVICES

#Region " TCPIP "

    Public Class GLBDeviceTCPIP
        Inherits GLBDevice

#Region " MEMBERS "

#End Region

#Region " PROPERTIES "

        ''' <summary>
        ''' Must be assigned, or reset by Clear, before WriteEANCode runs, because that method reads
        ''' IpAddress and IpPort from it.
        ''' </summary>
        Public Property TCPParameters As GLBTCPParameters

#End Region

#Region " CONSTRUCTORS "


#End Region

#Region " PRIVATE METHODS "

#End Region

#Region " PUBLIC METHODS "

        Public Overrides Sub Clear()
            TCPParameters = New GLBTCPParameters
        End Sub

        ''' <summary>
        ''' Sends the same frame as GLBDeviceRS232.WriteEANCode to TCPParameters' address. Returns -1
        ''' when the device can't be reached or the send fails, otherwise 0.
        ''' </summary>
        Public Function WriteEANCode(ByVal pEANCode As String) As Short
            Dim lException As GLBExceptionBase = Nothing
            Dim lResponse As String = String.Empty
            ' A new TCP device is made on every call. Its constructor hands failures back through
            ' lException, which the next line checks.
            Dim lTCPDevice As New GLBDeviceCommunication.TCPDeviceClass(TCPParameters.IpAddress, TCPParameters.IpPort, lException)
            If lException IsNot Nothing Then Return -1
            ' Any reply lands in lResponse and is dropped; the result is whatever TCPDevice_Sent
            ' returns.
            Return lTCPDevice.TCPDevice_Sent(ChrW(2) + "RS1307" + pEANCode + vbCrLf, lResponse)
        End Function

#End Region

    End Class

#End Region

#Region " RS232 "

    Public Class GLBDeviceRS232
        Inherits GLBDevice

#Region " MEMBERS "

        ''' <summary>
        ''' Holds the port for one WriteEANCode call only; each call creates a new SerialPort and
        ''' closes it in the Finally.
        ''' </summary>
        Private WithEvents pvSerialDevice As SerialPort

#End Region

#Region " PROPERTIES "

#End Region

#Region " CONSTRUCTORS "


#End Region

#Region " PRIVATE METHODS "

#End Region


#Region " PUBLIC METHODS "

        Public Overrides Sub Clear()
        End Sub

        ''' <summary>
        ''' pParity 0-4 maps to None, Odd, Even, Mark and Space. For pStopBits, 1 means One, 2
        ''' means Two and 3 means OnePointFive. Values outside these keep the SerialPort
        ''' defaults. Returns -1 with pException set on failure, otherwise 0. The port is closed
        ''' again before returning.
        ''' </summary>
        Public Function WriteEANCode(ByVal pPortName As String, ByVal pBaudRate As Integer, ByVal pParity As Integer, ByVal pDatabits As Integer,
                                     ByVal pStopBits As Integer, ByVal pEANCode As String, ByRef pException As GLBExceptionBase) As Short

            ' Setting a Short result to Nothing makes it 0, the success value that stays unless a
            ' Catch sets -1.
            WriteEANCode = Nothing

            Dim ErrorStep As String = "?.?"
            Dim PrinterCommand As String = String.Empty

            Try

                ErrorStep = "1.0"

                pvSerialDevice = New SerialPort()

                pvSerialDevice.PortName = pPortName
                pvSerialDevice.BaudRate = pBaudRate

                ' A pParity value outside 0 to 4 matches no Case and leaves the SerialPort default
                ' in place.
                Select Case pParity
                    Case 0
                        pvSerialDevice.Parity = Parity.None
                    Case 1
                        pvSerialDevice.Parity = Parity.Odd
                    Case 2
                        pvSerialDevice.Parity = Parity.Even
                    Case 3
                        pvSerialDevice.Parity = Parity.Mark
                    Case 4
                        pvSerialDevice.Parity = Parity.Space
                End Select

                ' SerialPort accepts 5 to 8 data bits. Any other value throws
                ' ArgumentOutOfRangeException, which the outer Catch turns into -1.
                pvSerialDevice.DataBits = pDatabits

                ' The cases are not in numeric order: 3 gives OnePointFive and 2 gives Two. 0 maps
                ' to StopBits.None, which the SerialPort setter rejects with
                ' ArgumentOutOfRangeException, so 0 also ends in the outer Catch with -1.
                Select Case pStopBits
                    Case 0
                        pvSerialDevice.StopBits = StopBits.None
                    Case 1
                        pvSerialDevice.StopBits = StopBits.One
                    Case 3
                        pvSerialDevice.StopBits = StopBits.OnePointFive
                    Case 2
                        pvSerialDevice.StopBits = StopBits.Two
                End Select

                ErrorStep = "2.0"

                ' The open has its own Try, so a busy or missing port sets -1 and pException
                ' without leaving the method. The IsOpen test below then skips the write.
                Try
                    pvSerialDevice.Open()

                Catch ex As Exception
                    pException = New GLBExceptionBase(ex)
                    pException.FriendlyCode = 0
                    WriteEANCode = -1
                End Try

                If pvSerialDevice.IsOpen = True Then

                    ErrorStep = "3.0"

                    PrinterCommand = ChrW(2) + "RS1307" + pEANCode + vbCrLf
                    pvSerialDevice.Write(PrinterCommand)

                End If

            Catch ex As Exception
                pException = New GLBExceptionBase(ex)
                pException.FriendlyCode = 0
                WriteEANCode = -1
            Finally
                ' Runs on success and on both failure paths, so the port is released whether or
                ' not it opened.
                If pvSerialDevice IsNot Nothing Then pvSerialDevice.Close()
            End Try

        End Function


#End Region

    End Class

#End Region

End Namespace

#End Region

#End Region
