' Gives five fixed GUID strings names: port name, baud rate, data bits, parity and stop bits. The
' values are keys, not port settings themselves.
Namespace TYPES.TCDProperty.PL.ART
    Public Class PTL_CONFIG_SCANNER
        Public Const Portname As String = "{48CCF1B0-6438-40C3-827E-3373EA226505}"
        Public Const Baudrate As String = "{6D18D883-D7B5-4F37-95AF-5D8E320FEEEB}"
        Public Const Databits As String = "{059C2E0D-D30C-4AD7-8C85-FA8B63AFBD9C}"
        Public Const Parity As String = "{592C4A58-1C8B-4B22-8A05-B3320B06EFDE}"
        Public Const StopBits As String = "{13F43635-A225-450D-914E-6150F1B1D28B}"
    End Class
End Namespace
