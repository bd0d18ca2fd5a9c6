' Option Compare Text makes the button-name matching in the click handler case-insensitive. The
' class is a license dialog that binds to itself: the constructor fills the machine and Windows
' user names and makes the window its own DataContext, so each property setter raises
' PropertyChanged to refresh the bindings. One shared click handler picks the action from the
' button's Name. Loading lets the user choose a .LIC file and raises LoadLicense with its path.
' Requesting first checks the country code and VAT number with the checkVat web service, and
' raises RequestLicense only when the service reports the number as valid.
Option Compare Text

Imports System.Windows

''' <summary>
''' Interaction logic for WINLicense.xaml
''' </summary>
Partial Public Class WINLicense
    Inherits Telerik.Windows.Controls.RadWindow
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Each bound property follows one pattern: store the value in its private field, then raise
    ''' PropertyChanged with the property's exact name. A misspelled name would leave XAML bindings
    ''' showing stale values.
    ''' </summary>
    Public Property CompanyName As String
        Get
            Return pvCompanyName
        End Get
        Set(ByVal value As String)
            pvCompanyName = value
            Me.NotifyPropertyChanged("CompanyName")
        End Set
    End Property
    Private pvCompanyName As String


    Public Property EMailAddress As String
        Get
            Return pvEMailAddress
        End Get
        Set(ByVal value As String)
            pvEMailAddress = value
            Me.NotifyPropertyChanged("EMailAddress")
        End Set
    End Property
    Private pvEMailAddress As String


    Public Property LicenseFilePath As String
        Get
            Return pvLicenseFilePath
        End Get
        Set(ByVal value As String)
            pvLicenseFilePath = value
            NotifyPropertyChanged("LicenseFilePath")
        End Set
    End Property
    Private pvLicenseFilePath As String


    Public Property RequestCode As String
        Get
            Return pvRequestCode
        End Get
        Set(ByVal value As String)
            pvRequestCode = value
            Me.NotifyPropertyChanged("RequestCode")
        End Set
    End Property
    Private pvRequestCode As String


    ''' <summary>
    ''' In this class it is set only when the web service rejects a VAT number, so an earlier
    ''' message stays until something else overwrites it.
    ''' </summary>
    Public Property StatusBarMessage As String
        Get
            Return pvStatusBarMessage
        End Get
        Set(ByVal value As String)
            pvStatusBarMessage = value
            Me.NotifyPropertyChanged("StatusBarMessage")
        End Set
    End Property
    Private pvStatusBarMessage As String


    ''' <summary>
    ''' Constructor fills this from Environment.MachineName, and a request copies it into the
    ''' RequestLicense event arguments.
    ''' </summary>
    Public Property DeviceName As String
        Get
            Return pvDeviceName
        End Get
        Set(ByVal value As String)
            pvDeviceName = value
            Me.NotifyPropertyChanged("DeviceName")
        End Set
    End Property
    Private pvDeviceName As String


    Public Property WindowsUserName As String
        Get
            Return pvWindowsUserName
        End Get
        Set(ByVal value As String)
            pvWindowsUserName = value
            Me.NotifyPropertyChanged("WindowsUserName")
        End Set
    End Property
    Private pvWindowsUserName As String

    ''' <summary>
    ''' CountryCode and VATNumber together gate the request path: both must be non-blank before any
    ''' web call is made.
    ''' </summary>
    Public Property CountryCode As String
        Get
            Return pvCountryCode
        End Get
        Set(ByVal value As String)
            pvCountryCode = value
            Me.NotifyPropertyChanged("CountryCode")
        End Set
    End Property
    Private pvCountryCode As String

    Public Property VATNumber As String
        Get
            Return pvVATNumber
        End Get
        Set(ByVal value As String)
            pvVATNumber = value
            Me.NotifyPropertyChanged("VATNumber")
        End Set
    End Property
    Private pvVATNumber As String

    ''' <summary>
    ''' LoadLicense carries only the chosen file path, while RequestLicense carries the device name,
    ''' Windows user name, country code and VAT number.
    ''' </summary>
    Public Event LoadLicense(ByVal sender As System.Object, ByVal e As TLoadLicenseEventArgs)
    Public Event RequestLicense(ByVal sender As System.Object, ByVal e As TRequestLicenseEventArgs)

    Public Sub New()
        ' Constructor runs before InitializeComponent, so DataContext and the two
        ' environment-derived names already exist when the XAML bindings are created.
        Me.Constructor()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns -1 if any step throws; otherwise the function ends without a Return and yields
    ''' Int16's default of 0.
    ''' </summary>
    Private Function Constructor() As Int16
        Dim Version As String = "?.?"
        Try
            Version = "1.0"

            Me.DeviceName = Environment.MachineName
            Me.WindowsUserName = Environment.UserName

            Me.DataContext = Me
        Catch ex As System.Exception

            Return -1
        End Try
    End Function

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises PropertyChanged with this window as sender; the string must match the changed
    ''' property's name.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub


    ''' <summary>
    ''' The handler serves several buttons and dispatches on the sender's Name. A sender that is not
    ''' a RadButton, or whose name matches no case, falls through with no effect.
    ''' </summary>
    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim Version As String = "?.?"
        Dim rbSender As Telerik.Windows.Controls.RadButton = Nothing
        Dim SelectLicenseFileDialog As System.Windows.Forms.OpenFileDialog = Nothing
        Dim EventArgsLoadedLicense As TLoadLicenseEventArgs = Nothing
        Dim EventArgsRequestedLicense As TRequestLicenseEventArgs = Nothing

        Version = "1.0"
        If TypeOf (sender) Is Telerik.Windows.Controls.RadButton Then
            rbSender = CType(sender, Telerik.Windows.Controls.RadButton)
            Version = "1.1"

            Select Case rbSender.Name
                Case Is = "RadButtonActivateLicense"
                    Version = "3.0"

                Case Is = "RadButtonLoadLicense"
                    Version = "4.0"

                    SelectLicenseFileDialog = New System.Windows.Forms.OpenFileDialog

                    SelectLicenseFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                    ' The filter shows only *.LIC files, and the dialog opens in the user's
                    ' Documents folder.
                    SelectLicenseFileDialog.Filter = "License Files (*.LIC)|*.LIC"
                    Version = "4.1"

                    ' Cancelling the file dialog leaves DialogResult unset and raises no event.
                    If SelectLicenseFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        Version = "4.2"

                        Version = "4.3"
                        EventArgsLoadedLicense = New TLoadLicenseEventArgs
                        EventArgsLoadedLicense.FilePath = SelectLicenseFileDialog.FileName
                        Version = "4.3"

                        ' DialogResult is set to True before LoadLicense is raised, so handlers
                        ' run after the result is already recorded.
                        Me.DialogResult = True
                        RaiseEvent LoadLicense(Me, EventArgsLoadedLicense)

                    End If

                Case Is = "RadButtonRequestLicense"
                    Version = "5.0"

                    ' String.IsNullOrWhiteSpace treats Nothing, "" and "   " alike, so for example
                    ' CountryCode "DE" with VATNumber " " makes the click do nothing and sets no
                    ' status message.
                    If Not String.IsNullOrWhiteSpace(Me.CountryCode) AndAlso Not String.IsNullOrWhiteSpace(Me.VATNumber) Then
                        EventArgsRequestedLicense = New TRequestLicenseEventArgs
                        EventArgsRequestedLicense.DeviceName = Me.DeviceName
                        EventArgsRequestedLicense.WindowsUsername = Me.WindowsUserName
                        EventArgsRequestedLicense.CountryCode = Me.CountryCode
                        EventArgsRequestedLicense.VATNumber = Me.VATNumber

                        Version = "5.1"

                        ' A new service client is created on each click; the checkVat call below
                        ' waits for the response before the handler continues.
                        Dim WSClientVIES As DaltaDex.WSRVIES.checkVatPortTypeClient = New DaltaDex.WSRVIES.checkVatPortTypeClient()

                        Dim reg As DaltaDex.WSRVIES.checkVatRequest = New DaltaDex.WSRVIES.checkVatRequest()

                        reg.Body = New DaltaDex.WSRVIES.checkVatRequestBody()
                        reg.Body.countryCode = Me.CountryCode
                        reg.Body.vatNumber = Me.VATNumber

                        Dim res As DaltaDex.WSRVIES.checkVatResponse = WSClientVIES.checkVat(reg)

                        ' The event arguments are built before the check but are raised only when
                        ' the response's valid flag is True; otherwise the localized invalid-VAT
                        ' text goes to the status bar.
                        If res.Body.valid = True Then
                            RaiseEvent RequestLicense(Me, EventArgsRequestedLicense)
                        Else
                            Me.StatusBarMessage = My.Resources.Resources.Invalid_VAT_number
                        End If

                        Version = "5.2"
                    End If

            End Select
        End If
    End Sub


End Class
