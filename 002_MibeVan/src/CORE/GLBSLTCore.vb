' Abstract GLBSLCore subclass that only forwards its constructors to the matching base
' constructors. The newest overload passes the customer mode and value before the client id, while
' the obsolete overload passes only the client id and domain uid.
Imports MibeVan.BASE
Imports WellaVan
Imports WellaVan.ENUMS
Imports WellaVan.TYPES

Namespace CORE

Public MustInherit Class GLBSLTCore

    Inherits GLBSLCore

    Protected Sub New()
        MyBase.New()

    End Sub

    Public Sub New(ByVal pDomainUid As String, ByRef pException As GLBExceptionBase)
        MyBase.New(pDomainUid, pException)
    End Sub

    <Obsolete("Use the newer version of the New function that includes the pCustomerCode and pCustomerValue. Regenerate the code to add these automatically")>
    Public Sub New(ByVal pClientId As Byte(), ByVal pDomainUid As String, ByRef pException As GLBExceptionBase)
        MyBase.New(pClientId, pDomainUid, pException)
    End Sub

    Public Sub New(ByVal pCustomerModeCd As String, ByVal pCustomerValue As String, ByVal pClientId As Byte(), ByVal pDomainUid As String, ByRef pException As GLBExceptionBase)
        MyBase.New(pCustomerModeCd, pCustomerValue, pClientId, pDomainUid, pException)
    End Sub
End Class
End Namespace
