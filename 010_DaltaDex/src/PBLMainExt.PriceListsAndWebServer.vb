' Loads licence data at start-up, downloads and unpacks price lists, lists price-list endpoints,
' prints the embedded web view and starts a local web server. All of these work on the shared
' state of PBLMainExt. Most methods return an Int16 where 0 means success and a negative value
' means failure. Each step is guarded by "If pErr = 0", so the first failing step skips the rest.
' The stp string records the last step reached, and failures are added to TLogCollObs with a fixed
' GUID per method. A price-list download runs in three parts: DownloadPriceList_V3 starts
' BackgroundWorkerDownloadPricelist2, DoWork fetches and unpacks the list, and RunWorkerCompleted
' reports the result through a TPricelistInfoUI2Type that travels through e.Argument and e.Result.
Option Compare Text

Imports NorriNix.TYPES
Imports LyTRF03C_WMSExternal.TYPES
Imports Newtonsoft.Json
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Management
Imports System.Xml
Imports System.Xml.Serialization
Imports Microsoft.Web.WebView2.Core
Imports Telerik.Documents.Spreadsheet.Expressions.Functions
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Zip
Imports TRF03_PriceComputerWrap.TYPES

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Declarations"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Makes sure a licence file exists and validates it. It then fills shared fields
    ''' (SalesCategoryId, ActiveCurrency, ArticleCategroryId, ApiKeyInformex, RelUid,
    ''' OverruleHidePrices) from the service and from licence keys. If no licence is entered, it
    ''' closes the application.
    ''' </summary>
    Public Function ReadLicenseFile() As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pFriendlyText As String = String.Empty
        Dim pException As Exception = Nothing

        Try

            stp = "1.0"

            ' With no licence file, the licence dialog opens first. Cancelling it, or closing it
            ' without a result, sets -1, which skips every later step and closes the application.
            If Not System.IO.File.Exists(FilePathLicense) Then
                stp = "2.0"
                WINLicense = New WINLicense 'License Dialog
                WINLicense.Owner = WINMain
                WINLicense.ShowDialog()
                If WINLicense.DialogResult Is Nothing OrElse Not (WINLicense.DialogResult) Then
                    pErr = -1
                    System.Windows.MessageBox.Show(My.Resources.You_need_a_License_to_run_the_)
                    CloseApplication()
                End If
            End If

            ' From here each step runs only while pErr is still 0, so a failed validation also
            ' skips GetRights and all of the key reads.
            If pErr = 0 Then
                stp = "3.0"
                pErr = ValidateLicense(FilePathLicense)
            End If

            If pErr = 0 Then
                stp = "4.0"
                pErr = GetRights()
            End If

            If pErr = 0 Then
                stp = "5.0"
                ' Steps 5.0 and 6.0 read fields of TRELCompa, so TRELCompa must already be filled
                ' before this method runs.
                SalesCategoryId = Thrift03Client.GetWiuseCategoryIdByRELPointer(TRELCompa.fldRELUid, "RELCOMPA", "CompaId", TRELCompa.fldId)
            End If

            If pErr = 0 Then
                stp = "6.0"
                ActiveCurrency = Thrift03Client.INV00_GetCustomerCurrencyByRELUid_V0(TRELCompa.fldRELUid)
            End If

            If pErr = 0 Then
                stp = "7.0"
                pFriendlyText = String.Empty
                ' An error from the key read, or an empty value, turns into -1, which later
                ' reopens the licence dialog.
                pErr = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "AlroRex00L", "ORD", "ART_CATEGORY_ID", pFriendlyText)

                If pErr = 0 AndAlso pFriendlyText <> String.Empty Then
                    stp = "7.1"
                    ' Text that cannot convert to Int64 throws. That sends control to the catch,
                    ' which also skips the licence dialog at the end of the Try.
                    ArticleCategroryId = CType(pFriendlyText, Int64)
                Else
                    pErr = -1
                End If

            End If

            ' The Informex API key is required only when IsEnabledInformex is set. Otherwise it is
            ' not read at all.
            If pErr = 0 AndAlso IsEnabledInformex Then
                stp = "7.2"
                pFriendlyText = String.Empty
                pErr = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "AlroRex00L", "ART", "API_KEY_INFORMEX", pFriendlyText)

                If pErr = 0 AndAlso pFriendlyText <> String.Empty Then
                    stp = "7.3"
                    ApiKeyInformex = pFriendlyText
                Else
                    pErr = -1
                End If

            End If

            If pErr = 0 Then
                stp = "7.4"
                pFriendlyText = String.Empty
                pErr = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "AlroRex00L", "REL", "RelationUID", pFriendlyText)

                If pErr = 0 AndAlso pFriendlyText <> String.Empty Then
                    stp = "7.5"
                    RelUid = pFriendlyText
                Else
                    pErr = -1
                End If

            End If

            If pErr = 0 Then
                stp = "7.6"
                pFriendlyText = String.Empty
                ' Unlike the keys above, this one is optional: a failed read or an empty value
                ' resets pErr to 0 and leaves OverruleHidePrices False. A value that CType cannot
                ' turn into a Boolean still throws into the catch.
                pErr = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "AlroRex00L", "WIUSE", "OverruleHidePrices", pFriendlyText)

                If pErr = 0 AndAlso pFriendlyText <> String.Empty Then
                    stp = "7.7"
                    OverruleHidePrices = CType(pFriendlyText, Boolean)
                Else
                    pErr = 0
                    OverruleHidePrices = False
                End If

            End If

            ' Only the exact code -1 reopens the licence dialog; other negative codes from
            ' ValidateLicense or GetRights do not. The dialog instance created in step 2.0 is
            ' reused when there is one.
            If pErr = -1 Then
                If WINLicense Is Nothing Then
                    WINLicense = New WINLicense 'License Dialog
                    WINLicense.Owner = WINMain
                End If
                WINLicense.ShowDialog()
                If WINLicense.DialogResult Is Nothing OrElse Not (WINLicense.DialogResult) Then
                    System.Windows.MessageBox.Show(My.Resources.You_need_a_License_to_run_the_)
                    CloseApplication()
                End If
            End If

        Catch ex As Exception
            pErr = -1
            pException = ex
        Finally
            ' Only codes from -1 to -99 are logged. For example, -100 from a called method is
            ' returned without a log entry. Here pErr is set before logging, so FriendlyCode holds
            ' the final code.
            If pErr < 0 And pErr > -100 Then
                TLog = New TLogType
                TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
                TLog.Exception = pException
                TLog.UniqueLocation = New Guid("{D583F27F-86EE-4933-805D-3BEE3FE778D3}")
                TLog.FriendlyCode = pErr
                TLog.Message = "Exception occurred"
                TLog.Position = stp
                TLogCollObs.Add(TLog)
            End If
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Builds the licence request code from the baseboard serial number (the one ValidateLicense
    ''' checks) and returns it through pRequestCode. pErr becomes -1 only when an exception is caught.
    ''' </summary>
    Private Function GenerateRequestCode(ByRef pRequestCode As String) As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pDeviceUID As String = String.Empty
        Dim pConn As ManagementObjectSearcher = Nothing

        Try
            stp = "1.0"
            ' WMI query on the Win32_BaseBoard class. Each returned object exposes a SerialNumber
            ' property.
            pConn = New ManagementObjectSearcher("Select * From Win32_BaseBoard")
            stp = "1.2"
            ' If several baseboard rows are returned, the serial number of the last one is used.
            For Each mos As ManagementObject In pConn.Get
                stp = "1.3"
                pDeviceUID = CStr(mos("SerialNumber"))
                stp = "1.4"
            Next mos

            ' Runs even when the query returned no rows; pDeviceUID then keeps its initial value.
            Call LicenseFunctions.EncryptDeviceUID(pDeviceUID, pRequestCode)

            If pErr = 0 Then
                stp = "1.5"
            End If

        Catch ex As System.Exception
            ' FriendlyCode is logged before pErr becomes -1, so it holds the code that was in
            ' effect when the exception happened. The other catches in this file follow the same
            ' order.
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{B12CCBEC-484F-4A8F-A4E1-A39B8A68ADB5}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
            If pConn IsNot Nothing Then
                pConn.Dispose()
                pConn = Nothing
            End If
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Asks the user where to save the price list and then starts the background download. It
    ''' returns as soon as the worker is started. A cancelled dialog returns 0 and starts nothing.
    ''' </summary>
    Public Function DownloadPriceList_V3(ByRef pTPricelistInfoUI2 As TPricelistInfoUI2Type) As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16

        Try
            stp = "1.0"
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait

            If pErr = 0 Then
                stp = "2.0"
                Dim pSaveFileDialog As New System.Windows.Forms.SaveFileDialog()
                pSaveFileDialog.Filter = "text files|*.txt"
                ' The suggested name is the brand, an underscore, a 14-digit yyyyMMddHHmmss
                ' timestamp and ".txt".
                pSaveFileDialog.FileName = pTPricelistInfoUI2.flxTINVPricelistServer.flxBrand & "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".txt"
                pSaveFileDialog.RestoreDirectory = True

                Dim pDialogResult As System.Windows.Forms.DialogResult

                stp = "2.1"
                pDialogResult = pSaveFileDialog.ShowDialog()

                ' The chosen path is stored in flxFileName. DoWork later extracts the archive into
                ' exactly that file.
                If pDialogResult = System.Windows.Forms.DialogResult.OK Then
                    stp = "2.2"
                    pTPricelistInfoUI2.flxFileName = pSaveFileDialog.FileName
                    IsBusy = True
                    BusyMessage = String.Format(My.Resources.IS_Downloading_0_pricelist, pTPricelistInfoUI2.flxTARTTrans.fldCode)
                    UpdateStatusBarMessage(String.Format(My.Resources.IS_Downloading_0_pricelist, pTPricelistInfoUI2.flxTARTTrans.fldCode), ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    ' BackgroundWorker.RunWorkerAsync throws InvalidOperationException while an
                    ' earlier run is still busy. That exception lands in the catch and returns -1.
                    BackgroundWorkerDownloadPricelist2.RunWorkerAsync(pTPricelistInfoUI2)
                End If

            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{C36439F0-51AA-43D6-8C9B-9012888C1FDA}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
            ' The wait cursor covers only the dialog and the start of the worker. The download
            ' itself keeps running after the cursor is reset.
            System.Windows.Input.Mouse.OverrideCursor = Nothing
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Runs on a worker thread. It downloads the price-list archive to a temporary zip under
    ''' LocalApplicationData and extracts it into the file the user chose. It then records the
    ''' server entry as downloaded.
    ''' </summary>
    Private Sub BackgroundWorkerDownloadPricelist2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDownloadPricelist2.DoWork
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pFolderPath As String = String.Empty
        Dim pZipPath As String = String.Empty
        Dim pFilePath As String = String.Empty
        Dim pFileName As String = String.Empty
        Dim pTPricelistInfoUI2 As TPricelistInfoUI2Type = Nothing
        Dim p As TRF03_PriceComputerWrap.PriceListsSLA

        Try
            stp = "1.0"
            pTPricelistInfoUI2 = e.Argument
            pFolderPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            ' The zip name joins brand and version with no separator and ends in ".zip", for
            ' example brand "AB" and version "7" give "AB7.zip".
            pFileName = pTPricelistInfoUI2.flxTINVPricelistServer.flxBrand & pTPricelistInfoUI2.flxTINVPricelistServer.flxVersion & ".zip"
            pZipPath = Path.Combine(pFolderPath, pFileName)

            If pErr = 0 Then
                stp = "2.0"
                p = New TRF03_PriceComputerWrap.PriceListsSLA
                ' The endpoint, the relation uid from TRELCompa, the server entry and the target
                ' zip path are passed on. A non-zero result skips extraction and bookkeeping.
                pErr = p.GetPriceListZip2(pTPricelistInfoUI2.flxTINVPricelistServer.flxEndpoint, TRELCompa.fldRELUid, pTPricelistInfoUI2.flxTINVPricelistServer, pZipPath)
            End If

            If pErr = 0 Then
                stp = "3.0"
                Dim Options As New Telerik.Windows.Zip.DefaultEncryptionSettings
                Options.Password = pTPricelistInfoUI2.flxTINVPricelistServer.flxPassWord
                'Unzip
                Using pStream As Stream = IO.File.Open(pZipPath, FileMode.Open)
                    stp = "3.1"
                    ' The archive is opened read-only with UTF-8 entry names. It is decrypted with
                    ' the password carried on the server entry.
                    Using archive As Telerik.Windows.Zip.ZipArchive = New Telerik.Windows.Zip.ZipArchive(pStream, Telerik.Windows.Zip.ZipArchiveMode.[Read], False, New System.Text.UTF8Encoding, Nothing, Options)
                        For Each entry As Telerik.Windows.Zip.ZipArchiveEntry In archive.Entries
                            stp = "3.2"
                            ' Every entry is extracted to the same target path with overwrite on.
                            ' With more than one entry, the file ends up holding the last one
                            ' extracted.
                            Telerik.Windows.Zip.Extensions.ZipFile.ExtractToFile(entry, pTPricelistInfoUI2.flxFileName, True)
                            stp = "3.3"
                            entry.Dispose()
                        Next
                    End Using
                End Using
            End If

            ' The temporary zip is removed only after a successful extraction. If an exception
            ' happens first, the zip stays in LocalApplicationData.
            If pErr = 0 AndAlso IO.File.Exists(pZipPath) Then
                stp = "3.4"
                IO.File.Delete(pZipPath)
            End If

            If pErr = 0 Then
                stp = "4.0"
                pTPricelistInfoUI2.flxTINVPricelistDownloaded = pTPricelistInfoUI2.flxTINVPricelistServer
                ' Matches by endpoint only. When no downloaded entry has this endpoint, nothing is
                ' replaced and nothing is written to disk.
                Dim x As TINVPricelistType = TINVPricelistCollObsDownloaded.FirstOrDefault(Function(x2) x2.flxEndpoint = pTPricelistInfoUI2.flxTINVPricelistServer.flxEndpoint)
                If x IsNot Nothing Then
                    stp = "4.1"
                    Dim pIndex As Int32 = TINVPricelistCollObsDownloaded.IndexOf(x)
                    TINVPricelistCollObsDownloaded.Item(pIndex) = pTPricelistInfoUI2.flxTINVPricelistServer
                    ' The updated collection is written back to DownloadedPricelists.xml, so the
                    ' replacement survives a restart.
                    pErr = WriteTINVPRLSTDownloaded()

                    If pErr = 0 Then
                        stp = "4.2"
                    End If

                End If

            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8D216888-98E8-4BE0-9ABD-E4EE9E1BF25A}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
            ' The return code is put on the argument object and handed back as e.Result in every
            ' case, so RunWorkerCompleted always gets a result to inspect.
            pTPricelistInfoUI2.flxReturncode = pErr
            e.Result = pTPricelistInfoUI2
        End Try

    End Sub

    Private Sub BackgroundWorkerDownloadPricelist2_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerDownloadPricelist2.ProgressChanged
    End Sub

    Private Sub BackgroundWorkerDownloadPricelist2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDownloadPricelist2.RunWorkerCompleted
        Dim pTPricelistInfoUI2 As TPricelistInfoUI2Type = Nothing

        ' DoWork catches every exception, so e.Result is always set here. Reading it does not
        ' rethrow.
        pTPricelistInfoUI2 = e.Result

        If pTPricelistInfoUI2.flxReturncode = 0 Then
            UpdateStatusBarMessage(String.Format(My.Resources.IS_Download_finished_you_can_f, pTPricelistInfoUI2.flxFileName), ENUMS.TStatusBarMessageTypeEnum.Info, 0)
        Else
            UpdateStatusBarMessage(String.Format(My.Resources.IS_Download_failed_for_0_error, pTPricelistInfoUI2.flxTARTTrans.fldCode, pTPricelistInfoUI2.flxReturncode), ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
        End If

        ' Clears the busy state set in DownloadPriceList_V3, whether the download succeeded or
        ' failed.
        IsBusy = False

    End Sub

    ''' <summary>
    ''' Loads TINVPricelistCollObsDownloaded from DownloadedPricelists.xml in the roaming AppData
    ''' folder under the application name. It writes the current collection first when the file is
    ''' missing.
    ''' </summary>
    Private Function ReadTINVPRLSTDownloaded() As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pXS As XmlSerializer = Nothing
        Dim pXR As XmlReader = Nothing
        Dim pFilePath As String = String.Empty

        Try
            stp = "1.0"
            ' This path must stay the same as the one in WriteTINVPRLSTDownloaded. The folder is
            ' not created here.
            pFilePath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "DownloadedPricelists.xml")

            ' Writing the in-memory collection first means the read that follows always has a
            ' file. The result of the write is not checked, so a failed write surfaces as an
            ' exception from XmlReader.Create.
            If Not File.Exists(pFilePath) Then
                stp = "1.1"
                pErr = WriteTINVPRLSTDownloaded()
            End If


            stp = "1.2"
            pXS = New XmlSerializer(TINVPricelistCollObsDownloaded.GetType)
            pXR = XmlReader.Create(pFilePath)
            ' CanDeserialize checks the root element. If the file holds some other XML, the
            ' collection in memory is left as it is and 0 is returned.
            If pXS.CanDeserialize(pXR) Then
                stp = "1.3"
                TINVPricelistCollObsDownloaded = pXS.Deserialize(pXR)
                stp = "1.4"
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{1035FBDD-3F9F-4680-B127-B62E4EFFBF97}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
            If pXR IsNot Nothing Then
                pXR.Close()
                pXR.Dispose()
            End If
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Serializes the whole TINVPricelistCollObsDownloaded collection into DownloadedPricelists.xml
    ''' as indented XML, replacing the previous contents.
    ''' </summary>
    Private Function WriteTINVPRLSTDownloaded() As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pXS As XmlSerializer = Nothing
        Dim pXW As XmlWriter = Nothing
        Dim pSetting As XmlWriterSettings = Nothing
        Dim pFilePath As String = String.Empty

        Try
            stp = "1.0"
            pSetting = New XmlWriterSettings
            pSetting.Indent = True
            pFilePath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "DownloadedPricelists.xml")
            stp = "1.1"
            ' XmlWriter.Create throws when the folder under ApplicationData does not exist. The
            ' catch then returns -1.
            pXW = XmlWriter.Create(pFilePath, pSetting)
            pXS = New XmlSerializer(TINVPricelistCollObsDownloaded.GetType)
            stp = "1.2"
            pXS.Serialize(pXW, TINVPricelistCollObsDownloaded)
            stp = "1.3"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{1FF1BDDD-C008-4327-A204-A2AFFD255326}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
            ' Flush and Close run even after a serialization error, so whatever was written
            ' reaches the file.
            If pXW IsNot Nothing Then
                pXW.Flush()
                pXW.Close()
                pXW.Dispose()
            End If
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Asks the service for the price-list endpoints of a relation and appends them to the caller's
    ''' collection. The collection is not cleared first, so calling twice with the same collection
    ''' adds the entries twice.
    ''' </summary>
    Private Function GetPricelistEndpointCollObs(pRELUid As String, ByRef pTINVPricelistEndpointCollObs As TINVPricelistEndpointCollObsType) As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16
        Dim pTransportIn As Thrift.Transport.THttpClient = Nothing
        Dim pProtocol As Thrift.Protocol.TBinaryProtocol = Nothing
        Dim pThrift03Client As BTRF03ServiceSL.Client = Nothing
        Dim pTINVPricelistEndpointCollStruct As TINVPricelistEndpointCollStruct
        Dim pTINVPricelistEndpointType As TINVPricelistEndpointType

        Try
            stp = "1.0"
            pTINVPricelistEndpointCollStruct = New TINVPricelistEndpointCollStruct

            If pErr = 0 Then
                stp = "2.0"
                ' The call goes through the shared Thrift03Client. The service's own return code
                ' becomes pErr, so a service error skips the copy loop.
                pTINVPricelistEndpointCollStruct = Thrift03Client.INV00_GetPricelistEnpointCollByRELUid_V0(pRELUid)
                pErr = pTINVPricelistEndpointCollStruct.FlxTGLBReturn.ReturnCode

                If pErr = 0 Then
                    stp = "2.1"
                    If pTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl Is Nothing OrElse pTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl.Count = 0 Then
                        ' An empty or missing list gives -100, not -1. Callers can treat it as
                        ' "nothing available" apart from real errors, and the catch never sets it.
                        pErr = -100
                        UpdateStatusBarMessage(My.Resources.No_pricelists_available, ENUMS.TStatusBarMessageTypeEnum.Info, 3)
                    End If
                End If

            End If

            If pErr = 0 Then
                stp = "3.0"
                For Each i As TINVPricelistEndpointStruct In pTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl
                    stp = "3.1"
                    pTINVPricelistEndpointType = New TINVPricelistEndpointType
                    ' The brand list is copied into a new ObservableCollection, so the UI list is
                    ' independent of the struct's list.
                    pTINVPricelistEndpointType.flxBrandCollObs = New ObservableCollection(Of String)(i.FlxBrandCollObs)
                    pTINVPricelistEndpointType.flxEndpoint = i.FlxEndpoint
                    pTINVPricelistEndpointType.flxEndpointId = i.FlxEndpointId
                    pTINVPricelistEndpointCollObs.Add(pTINVPricelistEndpointType)
                Next
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{E1617B48-CB6D-409C-8CBC-DD3B802CD2C5}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
        End Try

        Return pErr
    End Function

    ''' <summary>
    ''' Lets the user choose a printer and prints the Informex web view in landscape. It can save
    ''' the chosen printer as the default through UpdateSettings. Closing the printer dialog without
    ''' OK returns 0 and prints nothing.
    ''' </summary>
    Public Function PrintInformex() As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16

        Try
            Dim pWINPrinterSettings As New WINSelectPrinter
            pWINPrinterSettings.Owner = WINMain
            pWINPrinterSettings.PrinterName = DefaultPrinter
            pWINPrinterSettings.ShowDialog()

            ' DialogResult is a nullable Boolean. A dialog closed without a result compares as not
            ' True and skips printing.
            If pWINPrinterSettings.DialogResult = True Then
                ' The code from UpdateSettings stays in pErr unless the print status later sets
                ' -1.
                If pWINPrinterSettings.SetAsDefaultPrinter Then
                    Me.DefaultPrinter = pWINPrinterSettings.PrinterName
                    pErr = UpdateSettings()
                End If

                Dim printSettings As CoreWebView2PrintSettings = WINMain.WebView2Informex.CoreWebView2.Environment.CreatePrintSettings()
                printSettings.PrinterName = pWINPrinterSettings.PrinterName
                ' stp is never advanced in this method, so a logged failure always shows position
                ' "?.?".
                printSettings.Orientation = CoreWebView2PrintOrientation.Landscape
                ' A nested dispatcher frame keeps the UI pumping until the returned task ends. A
                ' failed print status sets -1, and a faulted task reaches the catch.
                Dim pPrintTask As System.Threading.Tasks.Task(Of CoreWebView2PrintStatus) = WINMain.WebView2Informex.CoreWebView2.PrintAsync(printSettings)
                Dim pFrame As New System.Windows.Threading.DispatcherFrame()
                pPrintTask.ContinueWith(Sub(t) pFrame.Continue = False)
                System.Windows.Threading.Dispatcher.PushFrame(pFrame)
                If pPrintTask.Result <> CoreWebView2PrintStatus.Succeeded Then
                    pErr = -1
                End If

            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8D0CB974-6D1B-492E-BAB4-241F1C812857}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        Finally
        End Try

        Return pErr
    End Function

    ''' <summary>
    ''' Picks a free loopback port, builds LocalHost from it, and starts the web server on that URL
    ''' with SendResponse as its request callback.
    ''' </summary>
    Private Function StartWebServerOnEmptyLocalHostPort() As Int16
        Dim stp As String = "?.?"
        Dim pErr As Int16

        Try
            stp = "1.0"
            ' Port 0 lets the operating system assign a free port. That port is read back from
            ' LocalEndpoint.
            Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
            stp = "1.1"
            listener.Start()
            stp = "1.2"
            LocalHostPort = CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port
            LocalHost = "http://localhost:" & LocalHostPort & "/"
            stp = "1.3"
            ' The listener is stopped only to release the port, so that the web server can bind
            ' the same port next.
            listener.Stop()

            If pErr = 0 Then
                stp = "2.0"
                ' WebServer is declared to raise DataReady into WebServer_DataReady, so assigning
                ' the new instance here also connects that handler.
                WebServer = New LyBAS01W.WebServer(AddressOf SendResponse, LocalHost)
                stp = "2.1"
                WebServer.Run()
                stp = "2.2"
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{D0CD2B64-E430-4E8A-AB1F-794142786705}")
            TLog.FriendlyCode = pErr
            TLog.Message = "Exception occurred"
            TLog.Position = stp
            TLogCollObs.Add(TLog)
            pErr = -1
        End Try

        Return pErr

    End Function

    ''' <summary>
    ''' Can be raised away from the UI thread. It hands the work to the UI dispatcher instead of
    ''' touching the shopping cart directly.
    ''' </summary>
    Private Sub WebServer_DataReady() Handles WebServer.DataReady

        'Update the UI thread with the results
        Dim pAddArticlesFromInformexDelegate As AddArticlesFromInformexDelegate = Sub() AddTShoppingCartItemCollObsFromInformex()
        ' BeginInvoke queues the call without waiting, so the server thread goes on while
        ' AddTShoppingCartItemCollObsFromInformex runs later on the UI thread.
        Dispatcher.BeginInvoke(pAddArticlesFromInformexDelegate)
    End Sub

    ''' <summary>
    ''' Passed to the web server as its callback in StartWebServerOnEmptyLocalHostPort. It returns
    ''' String.Empty for every request, whatever the request contains.
    ''' </summary>
    Public Function SendResponse(request As System.Net.HttpListenerRequest) As String

        Return String.Empty

    End Function

#End Region

End Class
