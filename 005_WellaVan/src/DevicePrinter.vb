' Sends raw printer commands over serial or TCP links and prints WPF content through Windows print
' queues. Print picks the transport per call from pDeviceType and, for serial, opens, writes and
' closes in one go. SerialOpen, SerialPrint and SerialClose split those steps so that several
' writes share one open port held in the inherited SerialDevice. Errors raised later by a TCP
' device are forwarded through the DeviceException event. The shared methods list installed
' printers and print an XPS file, a Visual or a Canvas laid out at 816 by 1056 device-independent
' units, which at 96 units per inch is 8.5 by 11 inches.
Imports System.Collections.ObjectModel
Imports System.Printing
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Xps
Imports System.Windows.Media

#Region " DEVICE PRINTER "

Public Class DevicePrinter
    Inherits GLBDeviceCommunication

#Region " MEMBERS "

#End Region

#Region " PROPERTIES "

#End Region

#Region " PRIVATE METHODS "

#End Region

#Region " PUBLIC METHODS "

    ''' <summary>
    ''' pDeviceType picks the transport: "SER" expects GLBSerialParameters and "TCP" expects
    ''' GLBTCPParameters. Any other value sends nothing and returns 0. Returns the write or send
    ''' code; errors come back through pException and DeviceException.
    ''' </summary>
    Public Function Print(ByVal pDeviceParam As GLBTypeBase, ByVal pPrintValue As String, ByVal pDeviceType As String, ByRef pPrintResponse As String, ByRef pException As GLBExceptionBase) As Short

        Dim SerialParameters As GLBSerialParameters

        Select Case pDeviceType

            Case "SER"

                ' CType throws InvalidCastException if pDeviceParam is not a GLBSerialParameters.
                SerialParameters = CType(pDeviceParam, GLBSerialParameters)

                ' A new serial device replaces any left by SerialOpen. Print returns only the
                ' write code; problems with opening or closing reach the caller only through
                ' pException.
                SerialDevice = New SerialDeviceClass()
                SerialDevice.InitSerialPort(SerialParameters)
                SerialDevice.SerialDeviceOpen(pException)
                Print = SerialDevice.SerialDeviceWrite(pPrintValue, pException)
                SerialDevice.SerialDeviceClose(pException)

            Case "TCP"

                Dim TCPParameters As GLBTCPParameters
                ' TryCast yields Nothing for any other parameter type, and the next line then
                ' throws NullReferenceException when it reads TCPParameters.IpAddress.
                TCPParameters = TryCast(pDeviceParam, GLBTCPParameters)

                TCPDevice = New TCPDeviceClass(TCPParameters.IpAddress, TCPParameters.IpPort, pException)
                ' The handler is attached to each new TCP device so that its later DeviceException
                ' events reach this object's listeners, with the TCP device as sender.
                AddHandler TCPDevice.DeviceException, AddressOf DeviceExceptionOccured
                Print = TCPDevice.TCPDevice_Sent(pPrintValue, pPrintResponse)

        End Select

    End Function

    Public Event DeviceException(sender As Object, pException As GLBExceptionBase)

    ''' <summary>
    ''' Writes on SerialDevice as SerialOpen left it, so SerialOpen must run first and SerialClose
    ''' ends the session.
    ''' </summary>
    Public Function SerialPrint(ByVal pPrintValue As String, ByRef pException As GLBExceptionBase) As Short
        SerialPrint = SerialDevice.SerialDeviceWrite(pPrintValue, pException)
    End Function

    Public Function SerialOpen(ByVal pDeviceParam As GLBTypeBase, ByRef pException As GLBExceptionBase) As Short

        ' Each call creates a fresh serial device and replaces the previous reference, so an
        ' earlier session should be ended with SerialClose before opening again.
        SerialDevice = New SerialDeviceClass()

        Dim SerialParameters As GLBSerialParameters

        SerialParameters = CType(pDeviceParam, GLBSerialParameters)
        SerialDevice.InitSerialPort(SerialParameters)
        SerialOpen = SerialDevice.SerialDeviceOpen(pException)

    End Function

    Public Function SerialClose(ByRef pException As GLBExceptionBase) As Short
        SerialClose = SerialDevice.SerialDeviceClose(pException)
    End Function

    Private Sub DeviceExceptionOccured(sender As Object, pException As GLBExceptionBase)
        RaiseEvent DeviceException(sender, pException)
    End Sub

    ''' <summary>
    ''' Appends every installed printer name in the order PrinterSettings reports them. Existing
    ''' entries are kept, so calling twice with the same collection lists each printer twice. The
    ''' collection must already exist.
    ''' </summary>
    Public Shared Sub GetCollectionOfInstalledPrinters(ByRef pPrinters As Collection(Of String))
        For i = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            pPrinters.Add(System.Drawing.Printing.PrinterSettings.InstalledPrinters(i))
        Next
    End Sub

    Public Shared Sub PrintXPSFile(ByVal pXPSFileLocation As String, ByVal pPrinterName As String)

        Dim PrintServer As New LocalPrintServer
        Dim PQueue As New PrintQueue(PrintServer, pPrinterName)
        ' With fastCopy False the spooler checks that the file is valid XPS and reports progress
        ' page by page instead of copying it straight through.
        Dim PSJob As PrintSystemJobInfo = PQueue.AddJob("PrintXPSFile", pXPSFileLocation, False)

        PQueue.Dispose()

    End Sub

    Public Shared Sub PrintVisual(ByVal pVisual As Visual, ByVal pPrinterName As String)

        Dim PrintServer As New LocalPrintServer
        Dim PQueue As New PrintQueue(PrintServer, pPrinterName)
        ' pPrinterName must name a queue on the local print server. Write is the synchronous call,
        ' so it returns once the visual has been sent to the queue.
        Dim XPSdw As XpsDocumentWriter = PrintQueue.CreateXpsDocumentWriter(PQueue)

        XPSdw.Write(pVisual)

    End Sub

    Public Shared Sub PrintCanvas(ByVal pPrintServerName As String, ByVal pPrinterName As String, ByVal pCanvas As Canvas)

        ' This first instance is replaced by the named server below; only the server named by
        ' pPrintServerName is used.
        Dim PrintServer As PrintServer = New PrintServer
        Dim PQueue As PrintQueue
        Dim PrintDialog As New System.Windows.Controls.PrintDialog

        PrintServer = New PrintServer(pPrintServerName)
        PQueue = PrintServer.GetPrintQueue(pPrinterName)
        ' Measure, Arrange and UpdateLayout give the canvas a layout at the page size before
        ' printing, which a canvas not hosted in a window would not otherwise have.
        pCanvas.Measure(New Size(816, 1056))
        pCanvas.Arrange(New Rect(New Size(816, 1056)))
        pCanvas.UpdateLayout()
        PrintDialog.PrintQueue = PQueue
        ' PrintVisual prints straight to the queue set on the dialog without showing it. "ECD" is
        ' the job description shown in the queue.
        PrintDialog.PrintVisual(pCanvas, "ECD")
    End Sub

    Public Shared Sub PrintCanvas(ByVal pPrinterName As String, ByVal pCanvas As Canvas)

        Dim pQueue As PrintQueue
        Dim PrintDialog As New System.Windows.Controls.PrintDialog
        Dim PrintServerName, PrinterLocalName As String
        Dim PServer As New LocalPrintServer

        pCanvas.Measure(New Size(816, 1056))
        pCanvas.Arrange(New Rect(New Size(816, 1056)))
        pCanvas.UpdateLayout()

        ' A UNC name "\\server\printer" is split into server and queue. For example,
        ' "\\srv01\Label" gives PrinterLocalName "Label", and keeping 13 - 5 - 1 = 7 characters
        ' gives PrintServerName "\\srv01".
        If pPrinterName.StartsWith("\\") Then

            PrinterLocalName = IO.Path.GetFileName(pPrinterName)
            PrintServerName = pPrinterName.Substring(0, pPrinterName.Length - PrinterLocalName.Length - 1)

            ' The remote server is opened with no administrative access requested, and its queue
            ' is then looked up by its short name.
            Dim Print_Server As New PrintServer(PrintServerName, PrintSystemDesiredAccess.None)

            pQueue = Print_Server.GetPrintQueue(PrinterLocalName)
            PrintDialog.PrintQueue = pQueue
            PrintDialog.PrintVisual(pCanvas, "ECD")

        Else

            ' Any name without a leading "\\" is looked up as a queue on the local print server.
            PServer = New LocalPrintServer
            pQueue = PServer.GetPrintQueue(pPrinterName)
            PrintDialog.PrintQueue = pQueue
            PrintDialog.PrintVisual(pCanvas, "ECD")

        End If

    End Sub

#End Region

End Class

#End Region
