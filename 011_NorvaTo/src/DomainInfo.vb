''' <summary>
''' Domaininformation for the PRP Module
''' </summary>
Public Class DomainInfo
  Inherits WellaVan.GLBDomainInfo
  ''' <summary>
  ''' This is a fixed braced GUID string that identifies this module, returned as text.
  ''' </summary>
  Public Shared ReadOnly Property DomainUid() As String
    Get
      Return "{14392BFA-7681-4897-9A30-61D4AC6512EF}"
    End Get
  End Property
End Class
