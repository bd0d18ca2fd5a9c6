' Holds the settings for sending mail over SMTP, typed with the SmtpDeliveryMethod enum from
' System.Net.Mail. The class only stores these values and opens no connection itself. Every setter
' raises NotifyPropertyChanged, and the constructor calls Clear so a new instance starts from
' known defaults.
Imports System.Net.Mail
Imports WellaVan

Namespace TYPES

  Public Class TBASSmtpType
    Inherits GLBTypeBase

#Region "Properties private"

    Private pvSmtpHost As String
    ''' <summary>
    ''' An Integer accepts values outside the TCP port range of 0 to 65535, and the setter checks
    ''' nothing.
    ''' </summary>
    Private pvSmtpPort As Integer
    Private pvSmtpTargetName As String
    Private pvSmtpUser As String
    Private pvSmtpPassword As String
    ''' <summary>
    ''' Uses the framework enum, whose named values are Network, SpecifiedPickupDirectory and
    ''' PickupDirectoryFromIis.
    ''' </summary>
    Private pvSmtpDeliveryMethod As SmtpDeliveryMethod
    Private pvSmtpUseDefaultCredentials As Boolean
    Private pvSmtpMailFromAlias As String
    Private pvSmtpTimeout As Integer
    Private pvSmtpEnableSsl As Boolean

#End Region

#Region "Properties accessors"

    Public Property SmtpHost As String
      Get
        Return pvSmtpHost
      End Get
      Set(value As String)
        pvSmtpHost = value
        NotifyPropertyChanged("SmtpHost")
      End Set
    End Property
    Public Property SmtpPort As Integer
      Get
        Return pvSmtpPort
      End Get
      Set(value As Integer)
        pvSmtpPort = value
        NotifyPropertyChanged("SmtpPort")
      End Set
    End Property
    Public Property SmtpTargetName As String
      Get
        Return pvSmtpTargetName
      End Get
      Set(value As String)
        pvSmtpTargetName = value
        NotifyPropertyChanged("SmtpTargetName")
      End Set
    End Property
    Public Property SmtpUser As String
      Get
        Return pvSmtpUser
      End Get
      Set(value As String)
        pvSmtpUser = value
        NotifyPropertyChanged("SmtpUser")
      End Set
    End Property
    Public Property SmtpPassword As String
      Get
        Return pvSmtpPassword
      End Get
      Set(value As String)
        pvSmtpPassword = value
        NotifyPropertyChanged("SmtpPassword")
      End Set
    End Property
    Public Property SmtpDeliveryMethod As SmtpDeliveryMethod
      Get
        Return pvSmtpDeliveryMethod
      End Get
      Set(value As SmtpDeliveryMethod)
        pvSmtpDeliveryMethod = value
        NotifyPropertyChanged("SmtpDeliveryMethod")
      End Set
    End Property
    Public Property SmtpUseDefaultCredentials As Boolean
      Get
        Return pvSmtpUseDefaultCredentials
      End Get
      Set(value As Boolean)
        pvSmtpUseDefaultCredentials = value
        NotifyPropertyChanged("SmtpUseDefaultCredentials")
      End Set
    End Property
    Public Property SmtpMailFromAlias As String
      Get
        Return pvSmtpMailFromAlias
      End Get
      Set(value As String)
        pvSmtpMailFromAlias = value
        NotifyPropertyChanged("SmtpMailFromAlias")
      End Set
    End Property
    Public Property SmtpTimeout As Integer
      Get
        Return pvSmtpTimeout
      End Get
      Set(value As Integer)
        pvSmtpTimeout = value
        NotifyPropertyChanged("SmtpTimeout")
      End Set
    End Property
    Public Property SmtpEnableSsl As Boolean
      Get
        Return pvSmtpEnableSsl
      End Get
      Set(value As Boolean)
        pvSmtpEnableSsl = value
        NotifyPropertyChanged("SmtpEnableSsl")
      End Set
    End Property
#End Region


    Sub New()
      Clear()
    End Sub

    ''' <summary>
    ''' Defaults are port 0, timeout 0, Network delivery, no SSL, no default credentials and all
    ''' texts empty. The class stores 0 as it is and gives it no special meaning.
    ''' </summary>
    Public Overrides Sub Clear()
      SmtpHost = String.Empty
      SmtpPort = 0
      SmtpTargetName = String.Empty
      SmtpUser = String.Empty
      SmtpPassword = String.Empty
      SmtpDeliveryMethod = SmtpDeliveryMethod.Network
      SmtpUseDefaultCredentials = False
      SmtpMailFromAlias = String.Empty
      SmtpTimeout = 0
      SmtpEnableSsl = False
    End Sub
  End Class

End Namespace
