Imports System.IO.Ports
Imports System.Reflection

''' <summary>
''' Two joined serial ports from Debian's socat (a pty pair): the code under test opens PortA,
''' the test plays the device on the other end. Mono opens a pty as a port only with the test
''' aid ptymodem.so preloaded (.ci/run), and never raises SerialPort.DataReceived by itself, so
''' RaiseDataReceived raises it as the port's own event thread would.
''' </summary>
Public Class PtyPair : Implements IDisposable

    Private ReadOnly mSocat As Process
    Private ReadOnly mPeer As IO.FileStream
    Public ReadOnly PortA As String

    Public Sub New()
        Dim lName As String = IO.Path.Combine(IO.Path.GetTempPath(), "wv" & Guid.NewGuid().ToString("N").Substring(0, 8))
        PortA = lName & "A"
        mSocat = Process.Start(New ProcessStartInfo("socat", String.Format("pty,raw,echo=0,link={0}A pty,raw,echo=0,link={0}B", lName)) With {.UseShellExecute = False})
        For lWait = 1 To 50
            If IO.File.Exists(lName & "A") AndAlso IO.File.Exists(lName & "B") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        mPeer = New IO.FileStream(lName & "B", IO.FileMode.Open, IO.FileAccess.ReadWrite)
    End Sub

    Public Sub Write(pText As String)
        Dim lBytes As Byte() = Text.Encoding.ASCII.GetBytes(pText)
        mPeer.Write(lBytes, 0, lBytes.Length)
        mPeer.Flush()
    End Sub

    Public Function Read(pLength As Integer) As String
        Dim lBuffer(pLength - 1) As Byte
        Dim lRead As Integer
        While lRead < pLength
            Dim lTask = mPeer.ReadAsync(lBuffer, lRead, pLength - lRead)
            If Not lTask.Wait(5000) Then Exit While
            lRead += lTask.Result
        End While
        Return Text.Encoding.ASCII.GetString(lBuffer, 0, lRead)
    End Function

    Public Shared Sub RaiseDataReceived(pPort As SerialPort)
        Dim lRaise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        If lRaise Is Nothing Then Return
        For lWait = 1 To 50
            If pPort.BytesToRead > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim lArgs As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {SerialData.Chars}, Nothing)
        Dim lThread As New Threading.Thread(Sub() lRaise.Invoke(pPort, {lArgs})) With {.IsBackground = True}
        lThread.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mPeer.Dispose()
        If Not mSocat.HasExited Then mSocat.Kill()
    End Sub

End Class
