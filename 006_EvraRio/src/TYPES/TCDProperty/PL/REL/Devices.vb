' Declares three classes of GUID-formatted string constants. DEVICES holds part and serial
' numbers, communication type and protocol, ordering and price flags, gateway and serial-port
' settings, and a printer name. ExternalDevices and OrderInputInformation hold one constant each.
' Being Const, the values are compiled into every caller.
Namespace TYPES.TCDProperty.PL.REL
    Public Class DEVICES
        Public Const PartNumber As String = "{3EEED994-8E80-4B97-B72A-944E8E00321A}"
        Public Const SerialNr As String = "{A1FED42B-4A1C-4B80-A8BA-CDE423A0163A}"

        Public Const CommunicationType As String = "{B0967F65-4848-4DE8-839E-1DEC8E7CEB3B}"
        Public Const CommunicationProtocol As String = "{D730B9FD-10B9-4750-84AC-DADA2CFB5DFC}"
        ''' <summary>
        ''' CanOrder and HidePrices reuse names from WIUSE but hold different GUIDs, so the wrong
        ''' class prefix selects the other key without any error.
        ''' </summary>
        Public Const CanOrder As String = "{87B1238E-B89E-4DCD-A615-B2ABF8B4E902}"
        Public Const HidePrices As String = "{C4BF784C-65E6-4FC3-A6D0-2A346AB7D6A6}"

        Public Const Gateway As String = "{C2D66547-8AB6-477B-906E-35E648157471}"
        Public Const ComPort As String = "{6834AAEC-C940-4A85-8E93-E34267F117B0}"
        Public Const BaudRate As String = "{51F6FF27-47AD-42FF-A008-3152C70AE5E5}"
        Public Const Databits As String = "{FA851A19-47B0-4E77-86FB-313C669EF979}"
        Public Const Parity As String = "{4A5A3B6F-ADC6-4B11-8F3D-053C234554DB}"
        Public Const StopBit As String = "{18ECE3DC-E031-4C30-A35D-2D086F4A44C1}"

        Public Const WindowsPrinterName As String = "{6989C7C3-499C-4079-9CA3-9D43F2E568D7}"

    End Class
    Public Class ExternalDevices
        Public Const TargetThriftEndpoint As String = "{DA0F78DC-532F-417D-ABC9-4B2C7AC6B1A3}"

    End Class
    Public Class OrderInputInformation
        Public Const ArticleDescriptionCode As String = "{67F27FF9-A046-430C-8F12-0BD30837685B}"

    End Class
End Namespace
