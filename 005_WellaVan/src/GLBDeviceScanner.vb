''' <summary>
''' Scanner device that re-raises each value read by its SerialDevice as DataReceivedEvent. Both
''' constructors create a SerialDeviceClass and call Constructor, which subscribes DataReceived to
''' the serial data event. The parameterless constructor keeps default settings and leaves the port
''' closed. The other applies the given settings and, unless told not to, opens the port, reporting
''' failure through pException.
''' </summary>
Public Class GLBDeviceScanner
    Inherits GLBDeviceCommunication
    Public Event DataReceivedEvent(pReceivedData As String)
    Public Sub New(ByRef pException As GLBExceptionBase)
        SerialDevice = New SerialDeviceClass()
        Constructor(pException)
    End Sub

    ''' <summary>
    ''' Constructor attaches the forwarding handler before the port opens, so no framed value is
    ''' lost.
    ''' </summary>
    Public Sub New(pGLBSerialParameters As GLBSerialParameters, ByRef pException As GLBExceptionBase, Optional pOpenSerialDevice As Boolean = True)
        SerialDevice = New SerialDeviceClass
        SerialDevice.SerialDeviceParameters = pGLBSerialParameters
        Constructor(pException)
        If pOpenSerialDevice Then
            SerialDevice.SerialDeviceOpen(pException)
        End If

    End Sub
    Protected Sub Constructor(ByRef pException As GLBExceptionBase)
        MyBase.Constructor(pException)
        AddHandler SerialDevice.SerialDeviceDataReceivedEvent, AddressOf DataReceived
    End Sub
    Public Sub DataReceived(pReceivedData As String)
        RaiseEvent DataReceivedEvent(pReceivedData)
    End Sub
End Class
