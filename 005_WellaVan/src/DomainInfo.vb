' Adds a shared read-only property returning a fixed domain identifier to the inherited domain
' info.
Imports WellaVan.BASE

Public Class DomainInfo

  Inherits GLBDomainInfo

#Region " Properties - Domain Info "


  Public Shared ReadOnly Property DomainUid() As String
    Get
      Return "{8950F550-B87E-4F3E-8B03-11868D9F7776}"
    End Get
  End Property


#End Region


End Class
