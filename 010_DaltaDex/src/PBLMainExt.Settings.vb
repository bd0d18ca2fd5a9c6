' Keeps the shop settings in an XML file under the application data directory, and also handles
' the version check, adding an article by brand and picking a price request file. ReadSettings
' loads the file, or has CreateSettingsFile write one with defaults. It checks each of the five
' elements, fills the matching properties and repairs any element that is missing or invalid,
' saving only when something changed. ModifySettings copies the settings dialog's values into
' those properties and calls UpdateSettings, which writes the five elements back. Methods return
' Int16 codes: 0 for success, -1 for a logged exception and -100 for a cancelled dialog. Option
' Compare Text makes every `=` string comparison in this file case-insensitive.
Option Compare Text

Imports LyBAS00_General
Imports NorvaTo
Imports LyINV00T
Imports System.ComponentModel
Imports LyTRF03C_WMSExternal
Imports DaltaDex.EXT
Imports DaltaDex.ENUMS
Imports LyART02T
Imports TRF03_PriceComputerWrap
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Xml

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Read settings"
    ''' <summary>
    ''' Returns 0 on success and -1 after a logged exception. Each element block below runs only
    ''' while lStatus is 0, so a failed CreateSettingsFile leaves every property unread. lCurMethod
    ''' records how far the method got, and the catch block writes it to the log.
    ''' </summary>
    Private Function ReadSettings() As Int16
        Dim lStatus As Int16 = 0
        Dim lCurMethod As String = "?.?"
        Dim lSettingsDoc As XmlDocument
        Dim lSettingsNode As XmlNode, lNode As XmlNode
        Dim lSettingsDefined As Boolean = False

        Try
            lCurMethod = "1.0"
            lSettingsDoc = New XmlDocument
            lCurMethod = "1.1"
            ' A missing file is written with defaults first. The status of that creation is
            ' carried into the element blocks below.
            If File.Exists(FilePathShopSettings) = False Then
                lCurMethod = "2.0"
                lStatus = CreateSettingsFile()
                lCurMethod = "2.1"
            End If

            lSettingsDoc.Load(FilePathShopSettings)
            lCurMethod = "1.2"
            ' A file that loads but has no root Settings element is truncated and rewritten with
            ' defaults, then loaded again. If the rewrite fails, lStatus is nonzero and every
            ' element block is skipped.
            If lSettingsDoc.SelectSingleNode("Settings") Is Nothing Then
                lCurMethod = "3.0"
                lStatus = CreateSettingsFile()
                If lStatus = 0 Then lSettingsDoc.Load(FilePathShopSettings)
            End If

            lSettingsNode = lSettingsDoc.SelectSingleNode("Settings")
            If IsNothing(lSettingsNode) = False Then
                lCurMethod = "1.3"

                If lStatus = 0 Then
                    ' The stored printer is kept only if it names an installed printer, compared
                    ' without regard to case. For example, a stored "Office Laser" that is no
                    ' longer installed becomes an empty string. The empty default written by
                    ' CreateSettingsFile is normally not an installed name, so it takes the repair
                    ' branch and the file is saved again.
                    lNode = lSettingsNode.SelectSingleNode("DefaultPrinter")
                    Dim lPrinters = New String(PrinterSettings.InstalledPrinters.Count - 1) {}
                    PrinterSettings.InstalledPrinters.CopyTo(lPrinters, 0)

                    If lNode IsNot Nothing AndAlso lPrinters.Any(Function(lItem) lItem = lNode.InnerText) Then
                        DefaultPrinter = lNode.InnerText
                    Else
                        DefaultPrinter = String.Empty
                        If lNode Is Nothing Then
                            lNode = lSettingsDoc.CreateNode(XmlNodeType.Element, "DefaultPrinter", "")
                        End If
                        lNode.InnerText = DefaultPrinter
                        ' AppendChild on a node that is already in the tree moves it to the end
                        ' rather than adding a copy. This lets the same call serve both a new node
                        ' and an existing one whose text was rewritten.
                        lSettingsNode.AppendChild(lNode)

                        lSettingsDefined = True
                    End If
                End If

                If lStatus = 0 Then
                    lNode = lSettingsNode.SelectSingleNode("IsAdminModusOnStartUp")
                    ' TryParse writes its result straight into IsAdminModusOnStartUp and accepts
                    ' "True" or "False" in any case. IsNotAdminModusOnStartUp is always kept as
                    ' the negation. An unparsable value such as "yes" is repaired to False.
                    If lNode IsNot Nothing AndAlso Boolean.TryParse(lNode.InnerText, IsAdminModusOnStartUp) Then
                        IsNotAdminModusOnStartUp = Not IsAdminModusOnStartUp
                    Else
                        IsAdminModusOnStartUp = False
                        IsNotAdminModusOnStartUp = Not IsAdminModusOnStartUp
                        If lNode Is Nothing Then
                            lNode = lSettingsDoc.CreateNode(XmlNodeType.Element, "IsAdminModusOnStartUp", "")
                        End If
                        lNode.InnerText = IsAdminModusOnStartUp.ToString
                        lSettingsNode.AppendChild(lNode)

                        lSettingsDefined = True
                    End If
                End If
                If lStatus = 0 Then
                    lNode = lSettingsNode.SelectSingleNode("ShowPopupOnSuccesfullOrder")
                    ' The Then branch is empty because TryParse has already stored the parsed
                    ' value. A missing or unparsable element defaults to True.
                    If lNode IsNot Nothing AndAlso Boolean.TryParse(lNode.InnerText, ShowPopupOnSuccesfullOrder) = True Then
                    Else
                        ShowPopupOnSuccesfullOrder = True
                        If lNode Is Nothing Then
                            lNode = lSettingsDoc.CreateNode(XmlNodeType.Element, "ShowPopupOnSuccesfullOrder", "")
                        End If
                        lNode.InnerText = ShowPopupOnSuccesfullOrder.ToString
                        lSettingsNode.AppendChild(lNode)

                        lSettingsDefined = True
                    End If

                End If

                If lStatus = 0 Then
                    lNode = lSettingsNode.SelectSingleNode("LanguageOnstartUp")
                    ' The stored text must equal the IETF tag of some known culture, compared
                    ' without regard to case. For example, "nl-BE" is accepted, while "xx" or a
                    ' missing element falls back to "en" and is written back.
                    If lNode IsNot Nothing AndAlso CultureInfo.GetCultures(CultureTypes.AllCultures).Any(Function(lCulture) lCulture.IetfLanguageTag = lNode.InnerText) Then
                        SelectedLanguageOnStartUp = CultureInfo.GetCultureInfo(lNode.InnerText)
                    Else
                        SelectedLanguageOnStartUp = CultureInfo.GetCultureInfo("en")
                        If lNode Is Nothing Then
                            lNode = lSettingsDoc.CreateNode(XmlNodeType.Element, "LanguageOnstartUp", "")
                        End If
                        lNode.InnerText = SelectedLanguageOnStartUp.IetfLanguageTag
                        lSettingsNode.AppendChild(lNode)

                        lSettingsDefined = True
                    End If

                End If
                If lStatus = 0 Then
                    lNode = lSettingsNode.SelectSingleNode("Logo")
                    ' IsValidFilePath returns 0 for a well-formed path. If that path no longer
                    ' exists on disk, the bundled icon is copied over FilePathLogo, the element is
                    ' pointed there and the user is told in the status bar. A valid path to an
                    ' existing file is kept unchanged as a custom logo.
                    If lNode IsNot Nothing AndAlso IsValidFilePath(lNode.InnerText) = 0 Then
                        If IO.File.Exists(lNode.InnerText) = False Then
                            UpdateStatusBarMessage(My.Resources.Your_personalised_logo_was_not, TStatusBarMessageTypeEnum.Info, 5)

                            File.Copy(Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                            lNode.InnerText = FilePathLogo
                            lSettingsDefined = True

                        End If
                    Else

                        ' A missing or malformed Logo element gets the default icon, copied only
                        ' if FilePathLogo does not already exist.
                        If Not File.Exists(FilePathLogo) Then
                            lCurMethod = "2.0"
                            File.Copy(Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                            lCurMethod = "2.1"
                        End If
                        If lNode Is Nothing Then
                            lNode = lSettingsDoc.CreateNode(XmlNodeType.Element, "Logo", "")
                        End If
                        lNode.InnerText = FilePathLogo
                        lSettingsNode.AppendChild(lNode)

                        lSettingsDefined = True
                    End If
                    ' Logo is read back from the document, so it follows whichever branch above
                    ' set the element.
                    Logo = lSettingsNode.SelectSingleNode("Logo").InnerText
                End If

                lCurMethod = "1.4"
            End If

            ' The file is written only when some element was added or rewritten, so an intact file
            ' is left untouched.
            If lSettingsDefined Then
                lSettingsDoc.Save(FilePathShopSettings)
            End If

            ' The runtime admin mode and language start from their start-up values. ModifySettings
            ' changes only the start-up values.
            IsAdminModus = IsAdminModusOnStartUp
            SelectedLanguage = SelectedLanguageOnStartUp
            lCurMethod = "1.5"

            ' The server addresses come from the program's config file; a missing one keeps its default.
            lCurMethod = "1.6"
            ' If() replaces the default only when AppSettings returns Nothing. A key that is
            ' present with an empty value therefore overrides the default with an empty string.
            Thrift03HttpClientUri = If(System.Configuration.ConfigurationManager.AppSettings("Thrift03HttpClientUri"), Thrift03HttpClientUri)
            Thrift03HttpClientUriDownloadServer = If(System.Configuration.ConfigurationManager.AppSettings("Thrift03HttpClientUriDownloadServer"), Thrift03HttpClientUriDownloadServer)
            LicenseServerUri = If(System.Configuration.ConfigurationManager.AppSettings("LicenseServerUri"), LicenseServerUri)
        Catch ex As Exception
            ' Every catch block in this file follows the same pattern: it logs the fixed location
            ' Guid, the last lCurMethod position and the status at the moment of failure, then
            ' returns -1.
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3D92D558-11B9-4299-8B95-6D7E785C4718}")
            TLog.FriendlyCode = lStatus
            TLog.Message = "Exception occurred"
            TLog.Position = lCurMethod
            TLogCollObs.Add(TLog)
            lStatus = -1
        End Try

        Return lStatus
    End Function

    ''' <summary>
    ''' Returns 0 for a usable path, 1 for null or whitespace, 2 for a character invalid anywhere in
    ''' a path, 3 for a character invalid in the file-name part, and -1 on exception. Each stage
    ''' runs only if the previous one passed. For example, "C:\logos\my*.ico" passes the path check,
    ''' but its file name "my*.ico" contains '*', so the result is 3.
    ''' </summary>
    Private Function IsValidFilePath(pPath As String) As Int16
        Dim lStatus As Int16 = 0
        Dim lCurMethod As String = "?.?"

        Try
            lCurMethod = "1.0"
            If String.IsNullOrWhiteSpace(pPath) Then
                lCurMethod = "2.0"
                lStatus = 1
            End If

            If lStatus = 0 Then
                Dim lInvalidChars() As Char = Path.GetInvalidPathChars()
                For Each lInvalidChar As Char In lInvalidChars
                    If pPath.Contains(lInvalidChar) Then
                        lStatus = 2
                    End If
                Next lInvalidChar
            End If

            If lStatus = 0 Then
                Dim lInvalidFileNameChars() As Char = Path.GetInvalidFileNameChars()

                For Each lInvalidFileNameChar As Char In lInvalidFileNameChars
                    If Path.GetFileName(pPath).Contains(lInvalidFileNameChar) Then
                        lStatus = 3
                    End If
                Next lInvalidFileNameChar
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{0AC45062-2916-4909-B126-F8B0990E238B}")
            TLog.FriendlyCode = lStatus
            TLog.Message = "Exception occurred"
            TLog.Position = lCurMethod
            TLogCollObs.Add(TLog)
            lStatus = -1
        End Try

        Return lStatus
    End Function

#End Region
#Region "Modify settings"

    ''' <summary>
    ''' Opens the settings dialog with the current start-up values. On OK it copies the results
    ''' back, persists them with UpdateSettings and, if the language changed, offers a restart.
    ''' Returns -100 when the dialog is not accepted, otherwise the status from UpdateSettings.
    ''' </summary>
    Public Function ModifySettings() As Int16
        Dim lStatus As Int16
        Dim lCurMethod As String = "?.?"
        Dim lDialogresult As Boolean

        WINSettings = New WINSettings(TLogCollObs, DefaultPrinter, IsAdminModusOnStartUp, SelectedLanguageOnStartUp, ShowPopupOnSuccesfullOrder, WINMain)

        ' An owned window stays above WINMain and is minimised with it.
        WINSettings.Owner = Window.GetWindow(WINMain)
        WINSettings.ShowDialog()
        lCurMethod = "1.1"
        ' DialogResult is a nullable Boolean. A dialog closed without setting it gives Nothing,
        ' which fails this test and is treated as a cancel.
        If WINSettings.DialogResult = True Then
            lCurMethod = "1.2"
            If String.IsNullOrWhiteSpace(WINSettings.NewLogoFilePath) = False Then

                ' The chosen image is copied beside the current logo with "New" added to the name,
                ' and the extension is taken from the current logo. For example, Logo
                ' "C:\data\logo.ico" becomes "C:\data\logoNew.ico"; a later change would then
                ' produce "logoNewNew.ico".
                Dim lPartialFilePath As String = Logo
                Dim lNewImage As String = Path.Combine(Path.GetDirectoryName(Logo), Path.GetFileNameWithoutExtension(Logo) + "New" + Path.GetExtension(Logo))

                File.Copy(WINSettings.NewLogoFilePath, lNewImage, True)

                Logo = lNewImage
            End If
            DefaultPrinter = WINSettings.DefaultPrinter
            IsAdminModusOnStartUp = WINSettings.IsAdminModusOnStartUp
            IsNotAdminModusOnStartUp = WINSettings.IsNotAdminModusOnStartUp
            ' Equals compares the tags ordinally, so it is not affected by Option Compare Text.
            ' The flag only records that the language changed, so the restart prompt can come
            ' after the save.
            If Not SelectedLanguageOnStartUp.IetfLanguageTag.Equals(WINSettings.SelectedLanguage.IetfLanguageTag) Then
                lDialogresult = True
            End If
            SelectedLanguageOnStartUp = WINSettings.SelectedLanguage
            ShowPopupOnSuccesfullOrder = WINSettings.ShowPopupOnSuccesfullOrder
            lCurMethod = "1.3"
            ' The settings are written before any restart, so the new language is already on disk
            ' when the application starts again.
            lStatus = UpdateSettings()

            If lStatus = 0 Then
                lCurMethod = "1.7"
                If lDialogresult = True Then
                    lCurMethod = "3.0"
                    Dim lMessageBoxResult As MessageBoxResult = MessageBox.Show(My.Resources.You_have_to_restart_to_change_, My.Resources.Restart_now, MessageBoxButton.YesNo)
                    If lMessageBoxResult = MessageBoxResult.Yes Then
                        lCurMethod = "3.1"
                        ' A new instance is requested and then the WPF application is shut down.
                        ' The saved language takes effect only when the settings are read again at
                        ' start.
                        System.Windows.Forms.Application.Restart()
                        Application.Current.Shutdown()
                    Else
                        lCurMethod = "4.0"

                        lCurMethod = "4.1"
                    End If
                End If
            End If
        Else
            lStatus = -100
        End If

        Return lStatus

    End Function
#Region "Updatek settings"

    ''' <summary>
    ''' Loads the existing file, overwrites the text of the five elements from the current
    ''' properties and saves it. It requires the file and all five elements to exist, as
    ''' ReadSettings ensures after a successful run. There is no handler here, so any exception
    ''' reaches the caller. If the root element is missing, the file is saved unchanged.
    ''' </summary>
    Public Function UpdateSettings() As Int16
        Dim lStatus As Int16 = 0
        Dim lCurMethod As String = "?.?"

        Dim lSettingsDoc As New XmlDocument()
        lSettingsDoc.Load(FilePathShopSettings)

        lCurMethod = "1.4"
        Dim lSettingsNode As XmlNode = lSettingsDoc.SelectSingleNode("Settings")
        If lSettingsNode IsNot Nothing Then
            lCurMethod = "1.5"
            lSettingsNode.SelectSingleNode("DefaultPrinter").InnerText = DefaultPrinter.ToString
            lSettingsNode.SelectSingleNode("IsAdminModusOnStartUp").InnerText = IsAdminModusOnStartUp.ToString
            lSettingsNode.SelectSingleNode("LanguageOnstartUp").InnerText = SelectedLanguageOnStartUp.IetfLanguageTag
            lSettingsNode.SelectSingleNode("Logo").InnerText = Logo
            lSettingsNode.SelectSingleNode("ShowPopupOnSuccesfullOrder").InnerText = ShowPopupOnSuccesfullOrder.ToString
            lCurMethod = "1.6"
        End If

        lSettingsDoc.Save(FilePathShopSettings)

        lCurMethod = "1.7"


        Return lStatus
    End Function
#End Region
#End Region

#Region "Application Settings File"
    ''' <summary>
    ''' Create in the application data directory the default settings file
    ''' </summary>
    ''' <returns></returns>
    Private Function CreateSettingsFile() As Int16
        ' Returns 0 or -1. CreateDirectory does nothing if the directory already exists.
        ' File.Create truncates an existing file, which is what lets ReadSettings replace a file
        ' that has no Settings root.
        Dim lStatus As Int16 = 0
        Dim lCurMethod As String = "?.?"

        Try
            lCurMethod = "1.0"
            Directory.CreateDirectory(DirectoryPathApplicationData)
            lCurMethod = "1.1"
            If File.Exists(FilePathLogo) = False Then
                lCurMethod = "2.0"
                File.Copy(Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                lCurMethod = "2.1"
            End If
            Logo = FilePathLogo
            Dim lstream As FileStream = File.Create(FilePathShopSettings)
            lCurMethod = "1.2"
            Dim xmlWriterSettings As XmlWriterSettings = New XmlWriterSettings()
            xmlWriterSettings.Indent = True

            lCurMethod = "1.3"
            Dim lWriter As XmlWriter = XmlWriter.Create(lstream, xmlWriterSettings)
            lCurMethod = "1.4"
            ' Defaults written: no printer, admin mode True, popup True, language "en", logo
            ' FilePathLogo. ReadSettings checks these like any other values, so the empty printer
            ' is repaired on the first read.
            lWriter.WriteStartDocument()
            lWriter.WriteStartElement("Settings")
            lWriter.WriteStartElement("DefaultPrinter")
            lWriter.WriteString(String.Empty)
            lWriter.WriteEndElement()
            lWriter.WriteStartElement("IsAdminModusOnStartUp")
            lWriter.WriteString("True")
            lWriter.WriteEndElement()
            lWriter.WriteStartElement("ShowPopupOnSuccesfullOrder")
            lWriter.WriteString("True")
            lWriter.WriteEndElement()
            lWriter.WriteStartElement("LanguageOnstartUp")
            lWriter.WriteString("en")
            lWriter.WriteEndElement()
            lWriter.WriteStartElement("Logo")

            lWriter.WriteString(FilePathLogo)
            lWriter.WriteEndElement()
            lWriter.WriteEndElement()

            lCurMethod = "1.5"
            ' Closing the writer flushes its buffered XML. The writer does not close the stream it
            ' was created on, so the stream is closed separately and must come after the writer.
            lWriter.Close()
            lstream.Close()
            lCurMethod = "1.6"
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{54383CF0-2412-4928-9718-A367CC82CA02}")
            TLog.FriendlyCode = lStatus
            TLog.Message = "Exception occurred"
            TLog.Position = lCurMethod
            TLogCollObs.Add(TLog)
            lStatus = -1
        End Try

        Return lStatus
    End Function
#End Region

#Region "Check for new version"
    ''' <summary>
    ''' Sends the company uid and the running assembly version to the download server.
    ''' lExistPrevious, as set by that call, decides whether the user is asked to update. Returns 0,
    ''' the service status, or -1 after a logged exception.
    ''' </summary>
    Public Function CheckForNewVersion() As Int16
        Dim lStatus As Int16 = Nothing
        Dim lCurMethod As String = "?.?"
        Dim lHaveVersion As Version = Nothing
        Dim lWantVersion As Version = Nothing
        Dim lExistPrevious As Boolean
        Dim lFilename As String
        Dim lThrift03Client As PriceListsSLA

        Try

            lCurMethod = "1.0"
            lFilename = String.Empty
            lThrift03Client = New PriceListsSLA(Thrift03HttpClientUriDownloadServer)

            lHaveVersion = Assembly.GetExecutingAssembly.GetName.Version

            If lStatus = 0 Then
                lStatus = lThrift03Client.CheckForNewVersion(TRELCompa.fldRELUid, lHaveVersion, lWantVersion, lFilename, lExistPrevious)
            End If
            If lStatus = 0 Then
                If lExistPrevious Then
                    Dim lMessagebox As MessageBoxResult = MessageBoxResult.None
                    lMessagebox = MessageBox.Show(My.Resources.New_version_available_Would_yo, My.Resources.New_version_avaialble, MessageBoxButton.YesNo)

                    Select Case lMessagebox
                        Case MessageBoxResult.Yes
                            lCurMethod = "3.0"

                            BusyMessage = My.Resources.Downloading_new_version
                            IsBusy = True

                            ' The download runs on a BackgroundWorker so the UI is not blocked.
                            ' lFilename travels as the worker argument and is read back from
                            ' e.Argument in DoWork.
                            BackgroundWorkerUpdateVersion = New BackgroundWorker
                            BackgroundWorkerUpdateVersion.WorkerReportsProgress = True
                            BackgroundWorkerUpdateVersion.WorkerSupportsCancellation = True
                            BackgroundWorkerUpdateVersion.RunWorkerAsync(lFilename)

                        Case MessageBoxResult.No
                            If Not (lWantVersion.Major <= lHaveVersion.Major AndAlso lWantVersion.Minor <= lHaveVersion.Minor AndAlso lWantVersion.Build <= lHaveVersion.Build) OrElse lWantVersion.Revision > lHaveVersion.Revision + 2 Then
                                MessageBox.Show(My.Resources.You_can_no_longer_stall_this_u)
                                Environment.Exit(0)
                            End If

                    End Select
                End If
            End If

        Catch ex As Exception
            ' A 503 from the server, matched on the message text, only shows a status bar note. It
            ' is not logged, and lStatus keeps its value from before the exception.
            If ex.Message.Contains("The remote server returned an error: (503) Server Unavailable") Then
                UpdateStatusBarMessage(My.Resources.Unable_to_check_for_new_versio, TStatusBarMessageTypeEnum.Info, 3)
            Else
                TLog = New TLogType
                TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                TLog.Exception = ex
                TLog.UniqueLocation = New Guid("{2E0A182F-A54C-4EBA-BB40-241CEF792E29}")
                TLog.FriendlyCode = lStatus
                TLog.Message = "Exception occurred"
                TLog.Position = lCurMethod
                TLogCollObs.Add(TLog)
                lStatus = -1
            End If
        End Try

        Return lStatus
    End Function

    Public Function SetCurrentWiuseVersionForRELCompa() As Int16
        Dim lStatus As Int16 = Nothing
        Dim lCurMethod As String = "?.?"
        Dim lCurrentVersion As Version
        Dim lTGLBReturnStruct As TGLBReturnStruct

        Try
            lCurMethod = "1.0"
            lCurrentVersion = Reflection.Assembly.GetExecutingAssembly.GetName.Version
            lTGLBReturnStruct = New TGLBReturnStruct

            lCurMethod = "2.0"
            lTGLBReturnStruct = Thrift03Client.WIU00_SetCurrentWiuseVersionForRELCompa(TRELCompa.fldRELUid, lCurrentVersion.ToString)
        Catch ex As Exception
            lStatus = Nothing
        End Try

        Return lStatus
    End Function

    ''' <summary>
    ''' Runs on a worker thread and downloads the file named in the argument. On a nonzero status or
    ''' an exception, the Finally block clears IsBusy and tells the user the update failed. On
    ''' success IsBusy is left as it is.
    ''' </summary>
    Private Sub BackgroundWorkerUpdateVersion_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorkerUpdateVersion.DoWork
        Dim lResult As String = String.Empty
        Dim lFileName As String = String.Empty
        Dim lStatus As Int16 = Nothing
        Dim lCurMethod As String = "?.?"
        Try
            lCurMethod = "1.0"
            lFileName = CType(e.Argument, String)
            Dim lThrift03Client = New PriceListsSLA(Thrift03HttpClientUriDownloadServer)
            lCurMethod = "1.1"
            lStatus = lThrift03Client.DownloadNewVersion(TRELCompa.fldRELUid, lFileName)
            If lStatus = 0 Then
                lCurMethod = "1.2"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{FCA88ED4-44B4-4501-957A-17D7271086B9}")
            TLog.FriendlyCode = lStatus
            TLog.Message = "Exception occurred"
            TLog.Position = lCurMethod
            TLogCollObs.Add(TLog)
            lStatus = -1
        Finally
            If lStatus <> 0 Then
                IsBusy = False
                MessageBox.Show(My.Resources.Automatic_update_failed_Please0)
            End If
        End Try
    End Sub
#End Region

#Region "Add YUASA article to shopping cart"
    ''' <summary>
    ''' Loads the brand list if it has not been loaded, selects the brand with the fixed short code
    ''' and searches for the given part number. If that brand is absent, nothing is searched and 0
    ''' is returned.
    ''' </summary>
    Public Function AddYuasaArticleToShoppingCart(pPartNumber As String) As Int16
        Dim lStatus As Int16
        Dim lCurMethod As String = "?.?"
        Dim lException As Exception = Nothing
        Dim lRemarks As String = String.Empty

        Try
            lCurMethod = "1.0"
            If TBrandCollobs Is Nothing Then
                lStatus = GetAllBrands()
            End If
            If lStatus = 0 Then
                lCurMethod = "2.0"
                SearchTBrand = TBrandCollobs.FirstOrDefault(Function(lItem) lItem.fldShortCode = "YUAS")
                If SearchTBrand IsNot Nothing Then
                    lCurMethod = "2.1"
                    SearchArticleCode = pPartNumber
                    ' Invoke runs the search on the dispatcher thread and waits for it, so the
                    ' search properties set above are in place before it runs.
                    Dispatcher.Invoke(AddressOf ExecuteSearchArticle)
                End If
            End If


        Catch ex As Exception
            lException = ex
            lStatus = -1

        Finally
            ' Nonzero codes above -100 are logged, including -1 from the catch and a failure code
            ' from GetAllBrands. In the second case the logged exception is Nothing.
            If lStatus > -100 AndAlso lStatus <> 0 Then
                TLog = New TLogType
                TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                TLog.Exception = lException
                TLog.UniqueLocation = New Guid("{4F21018C-2481-4DBB-B4A4-33C23CF95E69}")
                TLog.FriendlyCode = lStatus
                TLog.Message = "Exception occurred"
                TLog.Position = lCurMethod
                TLogCollObs.Add(TLog)
            End If
        End Try
        Return lStatus
    End Function

#End Region

#Region "Select Price Request File Path"
    ''' <summary>
    ''' Fetches the translation entries of type "INFORMEXCONV" and the brands, lets the user pick a
    ''' .txt file and checks it line by line. PriceRequestFileLocation is set only if every line
    ''' passes. A cancelled dialog or a non-.txt file leaves it unchanged and still returns 0.
    ''' Validation failures return 1.
    ''' </summary>
    Public Function SelectPriceRequestFilePath() As Int16
        Dim lStatus As Int16
        Dim lCurMethod As String = "?.?"

        Try
            lCurMethod = "1.0"
            Dim lOpenfileDialog As System.Windows.Forms.OpenFileDialog

            Dim lTARTRANSColl As New TARTTRANSCollObsType
            If lStatus = 0 Then
                lCurMethod = "2.0"
                Dim lTARTTransCollGRPCStruct As TARTTRANSStructColl = Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEXCONV")
                lStatus = lTARTTransCollGRPCStruct.TGLBReturn.ReturnCode
                If lStatus = 0 Then
                    lCurMethod = "2.1"
                    lTARTRANSColl.FillType(lTARTTransCollGRPCStruct)
                    If TBrandCollobs Is Nothing OrElse TBrandCollobs.Count = 0 Then
                        lCurMethod = "2.2"
                        lStatus = GetAllBrands()
                    End If
                End If
            End If


            If lStatus = 0 Then


                lCurMethod = "3.0"

                lOpenfileDialog = New System.Windows.Forms.OpenFileDialog() With {
                    .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
                    .Filter = "text files|*.txt"
                }

                lCurMethod = "3.1"
                Dim lDialogResult As System.Windows.Forms.DialogResult = lOpenfileDialog.ShowDialog()
                If lDialogResult = System.Windows.Forms.DialogResult.OK OrElse lDialogResult = System.Windows.Forms.DialogResult.Yes Then
                    lCurMethod = "3.2"
                    ' This comparison uses Option Compare Text, so "LIST.TXT" is accepted as well.
                    If Path.GetExtension(lOpenfileDialog.FileName) = ".txt" Then

                        lCurMethod = "3.3"
                        Dim lLines As List(Of String) = File.ReadAllLines(lOpenfileDialog.FileName).ToList
                        Dim lTotal As Integer = lLines.Count
                        Dim lAmount As Integer
                        Dim lfldShortCode As String
                        Dim lColumns() As String
                        Dim lTARTTransType As TARTTransType
                        Dim lAmountOfColumns As Integer
                        ' Starting at index 1 skips the first line as a header. A file with one
                        ' line or none has nothing to check and is accepted.
                        For lLineCounter As Integer = 1 To lTotal - 1
                            lCurMethod = "3.4"
                            ' Each line is trimmed before it is split on tabs. A trailing tab is
                            ' lost, so "ABC\t123" (two columns) is rejected. A blank line splits
                            ' into one column and is rejected too. Messages report the line as
                            ' lLineCounter + 1, counting from 1.
                            lLines(lLineCounter) = lLines(lLineCounter).Trim
                            lColumns = lLines(lLineCounter).Split(Chr(9))

                            lAmountOfColumns = lColumns.Count

                            If lAmountOfColumns <> 3 Then
                                UpdateStatusBarMessage(My.Resources.Invalid_amount_of_columns_on_l & lLineCounter + 1 & ", " + lAmountOfColumns.ToString + My.Resources._columns_found_3_expected, TStatusBarMessageTypeEnum.Validation)
                                lStatus = 1
                                Exit For
                            End If

                            lCurMethod = "3.5"
                            lfldShortCode = lColumns(0)
                            lTARTTransType = lTARTRANSColl.FirstOrDefault(Function(lARTTrans) lARTTrans.ShortCode = lfldShortCode)

                            ' The short code must exist both among the translation entries and
                            ' among the brands, compared without regard to case.
                            If lTARTTransType IsNot Nothing AndAlso TBrandCollobs.Any(Function(lBrand) lBrand.fldShortCode = lfldShortCode) Then
                                lCurMethod = "3.6"
                                ' The amount must parse as an Int32 greater than zero, so "0",
                                ' "-2" and "3.5" are rejected.
                                If Int32.TryParse(lColumns(2), lAmount) = False OrElse lAmount <= 0 Then
                                    UpdateStatusBarMessage(My.Resources.Invalid_character_found_on_lin & lLineCounter + 1 & My.Resources.for_amount_positive_integer_ex, TStatusBarMessageTypeEnum.Validation)
                                    lStatus = 1
                                    Exit For
                                End If

                                lCurMethod = "3.7"
                                Dim lPartNumber As String = lColumns(1)
                                ' Only letters and digits are kept for the length check. For
                                ' example, "12-34/5" becomes "12345" (length 5), which passes the
                                ' 1 to 70 limit. The stripped value is used only for this check.
                                lPartNumber = Regex.Replace(lPartNumber, "[^a-zA-Z0-9]", "")
                                If lPartNumber.Length = 0 Then
                                    UpdateStatusBarMessage(My.Resources.Invalid_part_number_on_line & lLineCounter + 1 & My.Resources._at_least_1_alphanumeric_chara, TStatusBarMessageTypeEnum.Validation)
                                    lStatus = 1
                                    Exit For
                                End If

                                If lPartNumber.Length > 70 Then
                                    UpdateStatusBarMessage(My.Resources.Invalid_part_number_on_line & lLineCounter + 1 & My.Resources._Part_number_can_t_be_more_tha, TStatusBarMessageTypeEnum.Validation)
                                    lStatus = 1
                                    Exit For
                                End If
                            Else
                                UpdateStatusBarMessage(My.Resources.Unknown_brand_on_line & lLineCounter + 1, TStatusBarMessageTypeEnum.Validation)
                                lStatus = 1
                                Exit For
                            End If

                        Next

                        If lStatus = 0 Then
                            PriceRequestFileLocation = lOpenfileDialog.FileName
                        End If

                    Else
                        UpdateStatusBarMessage(My.Resources.Price_request_must_be_a_tab_de, TStatusBarMessageTypeEnum.Validation)
                    End If
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{128DE566-3E1A-496C-9276-36D093D0FA8E}")
            TLog.FriendlyCode = lStatus
            TLog.Message = "Exception occurred"
            TLog.Position = lCurMethod
            TLogCollObs.Add(TLog)
            lStatus = -1
        End Try

        Return lStatus
    End Function

#End Region

End Class
