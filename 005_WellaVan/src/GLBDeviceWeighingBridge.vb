' Weighing-bridge device that always reads in continuous mode; each value up to EndChar arrives
' through the inherited ReceivedData.
Imports WellaVan.ENUMS

Public Class GLBDeviceWeighingBridge
    Inherits GLBDeviceCommunication
    Public Sub New(pDeviceParam As GLBTypeBase, ByRef pException As GLBExceptionBase)
        ' pDeviceParam must be a GLBSerialParameters at run time, or this implicit conversion
        ' throws.
        Dim xparams As GLBSerialParameters = pDeviceParam
        Constructor(xparams, pException)
    End Sub
    Protected Sub Constructor(pDeviceParam As GLBSerialParameters, ByRef pException As GLBExceptionBase)
        Try
            SerialDevice = New SerialDeviceClass()
            pDeviceParam.HandlerType = GLBDataReceivedEnum.cContinuous
            SerialDevice.InitSerialPort(pDeviceParam)
            Dim xreturnCode As Int16 = SerialDevice.SerialDeviceOpen(pException)
            ' A nonzero code, which is -1 from a failed open, converts to True; pException was
            ' already filled by SerialDeviceOpen.
            If xreturnCode Then
                MsgBox(pException.Message, MsgBoxStyle.Exclamation, "Error opening COM:" & pDeviceParam.Portname)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error constructing COM device:" & pDeviceParam.Portname)
            pException = New GLBExceptionBase(ex)
        End Try
    End Sub
End Class
