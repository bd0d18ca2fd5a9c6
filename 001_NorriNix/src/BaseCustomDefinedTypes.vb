''' <summary>Residu of old programs.</summary>
Public Class CDPointer
  Public Const cRoot As String = "XXX"
  Public Const cGroup As String = "GRP"
  Public Const cCustomer As String = "CUS"
  Public Const cInvoice As String = "INV"
  Public Const cInvoiceType As String = "TYP"
End Class

Public Class DomainInfo
  Inherits WellaVan.GLBDomainInfo
  ''' <summary>
  ''' The property is shared, so it is read without an instance, and its getter returns the same
  ''' fixed GUID string on each call.
  ''' </summary>
  Public Shared ReadOnly Property DomainUid As String
    Get
      Return "{777A980F-78D6-42A6-96B8-DBE24783432E}"
    End Get
  End Property
End Class
