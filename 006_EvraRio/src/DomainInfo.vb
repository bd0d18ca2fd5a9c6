''' <summary>
''' Exposes a fixed GUID string as this domain's shared identifier, extending
''' WellaVan.GLBDomainInfo.
''' </summary>
Public Class DomainInfo
    Inherits WellaVan.GLBDomainInfo

    Public Shared ReadOnly Property DomainUid As String
        Get
            Return "{C3F7551B-7B86-415C-AFE5-674FD03BE718}"
        End Get
    End Property

End Class
