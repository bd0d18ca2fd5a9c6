' Holds the string keys that ErrorDescription registers entries under. Each key is a GUID string
' in braces, and all five are different.
Namespace TPRPErrorHandling
    Public Class Common
        Public Const ThriftEndpointDown As String = "{9DD01A61-E194-4D77-AE24-86358945B16C}"
        Public Const ThriftEndpointNotAvailable As String = "{0403381B-E1BA-4FF6-A9C3-1B85DCB1817E}"
        Public Const ThriftDomainNotsupported As String = "{12C9C4AB-566F-4A55-BFD6-696FE4521631}"
        Public Const DomainNotsupported As String = "{F7630E35-9092-4032-9864-2F30A9F09D79}"
    End Class
End Namespace

Namespace TPRPErrorHandling.BPropertyInfoSL
    ''' <summary>
    ''' A second class named Common, told apart from the first only by its nested namespace.
    ''' </summary>
    Public Class Common
        Public Const TableDoesNotExist As String = "{9BD4AE35-1066-4E01-8156-F60FF8462007}"
    End Class
End Namespace
