#Region "Domain Info"
Public Class DomainInfo
   Inherits WellaVan.GLBDomainInfo

   ''' <summary>
   ''' Create a new domain uid using "Tools -> Create GUID"
   ''' </summary>

   Public Shared ReadOnly Property DomainUid As String
      Get
         ' This is a fixed literal, so every call returns the same uid.
         Return "{5369CDF6-3FA6-4C82-832A-831936B7CF6F}"
      End Get
   End Property

End Class
#End Region
