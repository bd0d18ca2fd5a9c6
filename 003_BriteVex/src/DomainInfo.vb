' Adds to the base domain info a shared property returning a fixed GUID string.
Imports WellaVan

Public Class DomainInfo
    Inherits GLBDomainInfo

    Public Shared ReadOnly Property DomainUid As String
        Get
            DomainUid = "{BCA37B73-F293-45A3-A631-91ACD807C95E}"
        End Get
    End Property

End Class
