' Shows a settings dialog whose controls bind to the window's own properties: the label printer,
' the start-up mode, the interface language, the success popup and a new logo path. The caller
' passes in the start values. After the user clicks Save, DialogResult is True and the caller
' reads the updated properties back. One shared click handler sends each button to its action by
' the button's name. Some actions stay inside the window, such as picking a logo or opening the
' log. Others are passed out as events: clearing shopping carts, and the license events re-raised
' from a child license window. Option Compare Text makes string comparisons in this file, such as
' the button-name Select Case, ignore case.
Option Compare Text
Imports System.Globalization
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Forms
Imports Telerik.Windows.Controls
Public Class WINSettings
    Inherits RadWindow
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Paired Boolean fields back the radio buttons: each option has a true field and a negated
    ''' field, so that one radio button can bind to each.
    ''' </summary>
    Private pvIsAdminModus As Boolean
    Private pvIsNotAdminModus As Boolean
    Private pvIsValidPath As Boolean
    Private pvIsNotValidPath As Boolean
    Private pvInvalidPath As String
    Private pvDefaultPrinter As String
    Private pvShowPopupOnSuccesfullOrder As Boolean
    Private pvNotShowPopupOnSuccesfullOrder As Boolean
    Private pvTLogCollObs As TLogCollObsType
    Private pvLanguages As System.Collections.ObjectModel.ObservableCollection(Of CultureInfo)
    Private pvSelectedLanguage As Globalization.CultureInfo
    Private pvNewLogoFilePath As String


    Public Property NewLogoFilePath As String
        Set(value As String)
            pvNewLogoFilePath = value
            NotifyPropertyChanged("NewLogoFilePath")
        End Set
        Get
            Return pvNewLogoFilePath
        End Get
    End Property

    Public Property IsAdminModusOnStartUp As Boolean
        Set(value As Boolean)
            pvIsAdminModus = value
            NotifyPropertyChanged("IsAdminModusOnStartUp")
        End Set
        Get
            Return pvIsAdminModus
        End Get
    End Property

    Public Property IsNotAdminModusOnStartUp As Boolean
        Set(value As Boolean)
            pvIsNotAdminModus = value
            NotifyPropertyChanged("IsNotAdminModusOnStartUp")
        End Set
        Get
            Return pvIsNotAdminModus
        End Get
    End Property

    Public Property IsValidPath As Boolean
        Set(value As Boolean)
            pvIsValidPath = value
            NotifyPropertyChanged("IsValidPath")
            ' Setting IsValidPath to True clears IsNotValidPath. That setter then sees False and
            ' stops, so the two setters do not loop. Setting either property to False leaves the
            ' other one unchanged.
            If IsValidPath = True Then IsNotValidPath = False
        End Set
        Get
            Return pvIsValidPath
        End Get
    End Property

    Public Property IsNotValidPath As Boolean
        Set(value As Boolean)
            pvIsNotValidPath = value
            NotifyPropertyChanged("IsNotValidPath")
            ' The mirror of the rule in IsValidPath: True here forces IsValidPath to False, and
            ' both properties raise PropertyChanged.
            If IsNotValidPath = True Then IsValidPath = False
        End Set
        Get
            Return pvIsNotValidPath
        End Get
    End Property

    Public Property InvalidPath As String
        Set(value As String)
            pvInvalidPath = value
            NotifyPropertyChanged("InvalidPath")
        End Set
        Get
            Return pvInvalidPath
        End Get
    End Property

    Public Property DefaultPrinter As String
        Set(value As String)
            pvDefaultPrinter = value
            NotifyPropertyChanged("DefaultPrinter")
        End Set
        Get
            Return pvDefaultPrinter
        End Get
    End Property

    ''' <summary>
    ''' Bound to the "do not show" radio button. The constructor sets it to the opposite of
    ''' ShowPopupOnSuccesfullOrder.
    ''' </summary>
    Public Property NotShowPopupOnSuccesfullOrder As Boolean
        Set(value As Boolean)
            pvNotShowPopupOnSuccesfullOrder = value
            NotifyPropertyChanged("NotShowPopupOnSuccesfullOrder")
        End Set
        Get
            Return pvNotShowPopupOnSuccesfullOrder
        End Get
    End Property

    Public Property ShowPopupOnSuccesfullOrder As Boolean
        Set(value As Boolean)
            pvShowPopupOnSuccesfullOrder = value
            NotifyPropertyChanged("ShowPopupOnSuccesfullOrder")
        End Set
        Get
            Return pvShowPopupOnSuccesfullOrder
        End Get
    End Property

    Property TLogCollObs As TLogCollObsType
        Set(value As TLogCollObsType)
            pvTLogCollObs = value
            NotifyPropertyChanged("TLogCollObs")
        End Set
        Get
            Return pvTLogCollObs
        End Get
    End Property

    Public Property Languages As System.Collections.ObjectModel.ObservableCollection(Of CultureInfo)
        Set(value As System.Collections.ObjectModel.ObservableCollection(Of CultureInfo))
            pvLanguages = value
            NotifyPropertyChanged("Languages")
        End Set
        Get
            Return pvLanguages
        End Get
    End Property

    Public Property SelectedLanguage As Globalization.CultureInfo
        Set(value As Globalization.CultureInfo)
            pvSelectedLanguage = value
            NotifyPropertyChanged("SelectedLanguage")
        End Set
        Get
            Return pvSelectedLanguage
        End Get
    End Property


    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever WINLicense instance is
    ''' currently stored in this field.
    ''' </summary>
    Private WithEvents WINLicense As WINLicense
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Event LoadLicense(ByVal sender As Object, ByVal e As TLoadLicenseEventArgs)
    Public Event RequestLicense(ByVal sender As Object, ByVal e As TRequestLicenseEventArgs)
    ''' <summary>
    ''' Raised only to inform the owner; this window does not clear any carts itself.
    ''' </summary>
    Public Event ClearShoppingCarts(ByVal sender As Object, ByVal e As EventArgs)


    ''' <summary>
    '''  ---------- Constructor ---------- 
    ''' </summary>
    ''' <param name="pDefaultPrinter">Printer to be used to print labels</param>
    ''' <param name="pIsAdminModusOnStartUp">First value is switched to the opposite because of Radio buttons inside window Admin mode/Free mode</param>
    ''' <param name="pShowPopupOnSuccesfullOrder">First value is switched to the opposite because of Radio buttons inside window (Show/Do not show)</param>
    Sub New(ByRef pTLogCollObs As TLogCollObsType, pDefaultPrinter As String, pIsAdminModusOnStartUp As Boolean, pSelectedLanguageOnStartUp As Globalization.CultureInfo, pShowPopupOnSuccesfullOrder As Boolean, ByRef pOwner As ContentControl)
        ' This call is required by the designer.
        InitializeComponent()
        ' Unlike WINLog, this runs after InitializeComponent. Setting DataContext at this point
        ' makes the bindings re-evaluate against the fully initialized properties.
        Constructor(pTLogCollObs, pDefaultPrinter, pIsAdminModusOnStartUp, pSelectedLanguageOnStartUp, pShowPopupOnSuccesfullOrder, pOwner)

    End Sub

    Private Sub Constructor(ByRef pTLogCollObs As TLogCollObsType, pDefaultPrinter As String, pIsAdminModusOnStartUp As Boolean, pSelectedLanguageOnStartUp As Globalization.CultureInfo, pShowPopupOnSuccesfullOrder As Boolean, ByRef pOwner As ContentControl)
        DefaultPrinter = pDefaultPrinter

        IsAdminModusOnStartUp = pIsAdminModusOnStartUp
        ' Both radio-button flags are derived from one argument. For example, an argument of True
        ' gives Admin=True and NotAdmin=False, so exactly one button starts checked.
        IsNotAdminModusOnStartUp = Not (pIsAdminModusOnStartUp)
        Me.DataContext = Me

        TLogCollObs = pTLogCollObs

        ' Lists the four selectable interface cultures in a fixed order: English, French, Dutch
        ' and German.
        Languages = New System.Collections.ObjectModel.ObservableCollection(Of CultureInfo)

        Languages.Add(CultureInfo.GetCultureInfoByIetfLanguageTag("en"))
        Languages.Add(CultureInfo.GetCultureInfoByIetfLanguageTag("fr"))
        Languages.Add(CultureInfo.GetCultureInfoByIetfLanguageTag("nl"))
        Languages.Add(CultureInfo.GetCultureInfoByIetfLanguageTag("de"))

        ' The incoming culture is assigned as it is. It is not matched against the entries in
        ' Languages.
        SelectedLanguage = pSelectedLanguageOnStartUp

        ShowPopupOnSuccesfullOrder = pShowPopupOnSuccesfullOrder
        ' Same pairing as the admin flags: the argument True checks "show" and unchecks "do not
        ' show".
        NotShowPopupOnSuccesfullOrder = Not (pShowPopupOnSuccesfullOrder)


    End Sub

    ''' <summary>
    ''' Method alerting the UI that a property has changed so it can take action
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim tStringDebug As String = "?.?"
        tStringDebug = "1.0"
        ' Clicks from controls that are not RadButtons are ignored.
        If TypeOf (sender) Is RadButton Then
            Dim tRadButton As RadButton = CType(sender, RadButton)
            tStringDebug = "1.1"
            Select Case tRadButton.Name
                Case "RadButtonSelectFolder"
                    tStringDebug = "1.2"
                    Dim folderBrowserDialog As FolderBrowserDialog = New FolderBrowserDialog()
                    ' The chosen folder is not stored anywhere, and the dialog result is not
                    ' checked.
                    Dim result = folderBrowserDialog.ShowDialog()
                    tStringDebug = "1.3"
                Case "RadButtonCancel"
                    tStringDebug = "2.1"
                    ' False tells the caller to discard the edits. Close follows because setting
                    ' DialogResult alone is not relied on to end the window.
                    DialogResult = False

                    Close()
                    tStringDebug = "2.2"
                Case "RadButtonSave"
                    tStringDebug = "3.1"
                    ' An empty or whitespace path means no new logo and is accepted. A non-empty
                    ' path is accepted only if the file exists; otherwise a message is shown and
                    ' the window stays open for correction.
                    If String.IsNullOrWhiteSpace(NewLogoFilePath) OrElse File.Exists(NewLogoFilePath) Then
                        DialogResult = True
                        Close()
                        tStringDebug = "3.2"
                    Else
                        System.Windows.Forms.MessageBox.Show(My.Resources.Filepath_for_new_logo_does_not)
                    End If
                Case "RadButtonLog"
                    tStringDebug = "4.1"
                    ' Opens the log viewer without blocking, owned by this window and showing the
                    ' same log collection instance.
                    Dim WINLog As DaltaDex.WINLog = New DaltaDex.WINLog(TLogCollObs, Me)
                    WINLog.Show()
                Case "RadButtonSelectFile"
                    Dim folderBrowserDialog As OpenFileDialog = New OpenFileDialog()
                    ' The filter shows only images with the extensions jpg, png, bmp and ico, and
                    ' browsing starts in the user's Pictures folder.
                    folderBrowserDialog.Filter = "Image Files|*.jpg;*.png;*.bmp;*.ico"
                    folderBrowserDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
                    Dim result = folderBrowserDialog.ShowDialog()
                    ' FileName is copied whatever the dialog returned. The Save check above is
                    ' what decides whether the path is usable.
                    NewLogoFilePath = folderBrowserDialog.FileName
                Case "RadButtonChangeLicense"
                    ' A new license window is created on every click and replaces the previous one
                    ' in the field, which moves the event handlers to the new instance.
                    WINLicense = New WINLicense
                    ' ShowDialog blocks this handler until the license window closes. License
                    ' events raised meanwhile are passed on to the owner through the handlers
                    ' below.
                    WINLicense.ShowDialog()
                Case "RadButtonClearShoppingcarts"
                    RaiseEvent ClearShoppingCarts(Me, New EventArgs)
            End Select
        End If
    End Sub

    Private Sub WINLicense_LoadLicense(sender As Object, e As TLoadLicenseEventArgs) Handles WINLicense.LoadLicense

        ' Re-raised with the original sender, so subscribers see the license window, not this
        ' settings window, as the source.
        RaiseEvent LoadLicense(sender, e)
    End Sub

    Private Sub WINLicense_RequestLicense(sender As Object, e As TRequestLicenseEventArgs) Handles WINLicense.RequestLicense
        ' Forwarded in the same way as LoadLicense; the event arguments are passed through
        ' unchanged.
        RaiseEvent RequestLicense(sender, e)
    End Sub

    Public Sub CloseWINLicense()
        ' Lets the owner close the license window, for example once a license has loaded. The
        ' field is set only after RadButtonChangeLicense has been clicked, so calling this method
        ' earlier raises a NullReferenceException.
        WINLicense.Close()
    End Sub


End Class
