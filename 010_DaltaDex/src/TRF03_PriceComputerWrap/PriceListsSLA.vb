Imports System.IO
Imports NorriNix.STRUCT.TYPES
Imports NorriNix.TYPES
Imports Thrift.Protocol
Imports Thrift.Transport

Namespace Global.TRF03_PriceComputerWrap

    ''' <summary>
    ''' Price lists and program versions from the central service (written from its callers in
    ''' PBLMainExt). The price-list calls go to the endpoint they are given; the version calls to
    ''' the address given to New. Files come in parts (TFileCopyStruct) and are written whole.
    ''' Return codes: 0 ok, -100 nothing there or a file of the wrong size, else the server's
    ''' ReturnCode; exceptions go to the caller.
    ''' </summary>
    Public Class PriceListsSLA

        Private ReadOnly mUri As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal pUri As String)
            mUri = pUri
        End Sub

        Private Function OpenClient(ByVal pUri As String) As BTRF03ServiceSL.Client
            Dim lTHttpClient As New THttpClient(New Uri(pUri))
            lTHttpClient.Open()
            Return New BTRF03ServiceSL.Client(New TBinaryProtocol(lTHttpClient))
        End Function

        ''' <summary>
        ''' Adds the latest price list of each brand the endpoint serves to pTINVPricelistCollObs.
        ''' </summary>
        Public Function GetLatestPricelistVersion_V1(ByVal pTINVPricelistEndpoint As TINVPricelistEndpointType, ByVal pRELUid As String, ByVal pTINVPricelistCollObs As TINVPricelistCollObsType) As Int16
            Dim lStatus As Int16
            Dim lBrands As New List(Of String)

            If pTINVPricelistEndpoint.flxBrandCollObs IsNot Nothing Then lBrands.AddRange(pTINVPricelistEndpoint.flxBrandCollObs)
            Using lClient As BTRF03ServiceSL.Client = OpenClient(pTINVPricelistEndpoint.flxEndpoint)
                Dim lTINVPriceListStructColl As List(Of TINVPriceListStruct) = lClient.INV00_GetLatestPricelistVersion_V1(pRELUid, lBrands)
                If lTINVPriceListStructColl.Count = 0 Then
                    lStatus = -100
                End If
                For Each lTINVPriceListStruct As TINVPriceListStruct In lTINVPriceListStructColl
                    lStatus = lTINVPriceListStruct.flxTGLBReturn.ReturnCode
                    If lStatus <> 0 Then Exit For
                    Dim lTINVPricelist As New TINVPricelistType
                    lTINVPricelist.flxBrand = lTINVPriceListStruct.flxBrand
                    lTINVPricelist.flxVersion = lTINVPriceListStruct.flxVersion
                    lTINVPricelist.flxPassWord = lTINVPriceListStruct.flxPassword
                    lTINVPricelist.flxEndpoint = pTINVPricelistEndpoint.flxEndpoint
                    lTINVPricelist.flxEndpointId = pTINVPricelistEndpoint.flxEndpointId
                    pTINVPricelistCollObs.Add(lTINVPricelist)
                Next
            End Using

            Return lStatus
        End Function

        ''' <summary>
        ''' Downloads the zip of pTINVPricelist from pEndpoint part by part into pZipPath.
        ''' </summary>
        Public Function GetPriceListZip2(ByVal pEndpoint As String, ByVal pRELUid As String, ByVal pTINVPricelist As TINVPricelistType, ByVal pZipPath As String) As Int16
            Using lClient As BTRF03ServiceSL.Client = OpenClient(pEndpoint)
                Return ReceiveFile(pZipPath, Function(pPartIdx As Int64) As TFileCopyStruct
                                                 Dim lTINVPriceListStruct As TINVPriceListStruct = lClient.INV00_GetPriceListZipPart_V0(pRELUid, pTINVPricelist.flxBrand, pTINVPricelist.flxVersion, pPartIdx)
                                                 If lTINVPriceListStruct.flxTGLBReturn.ReturnCode <> 0 Then Return New TFileCopyStruct With {.TGLBReturn = lTINVPriceListStruct.flxTGLBReturn}
                                                 Return lTINVPriceListStruct.flxTFileCopyStruct
                                             End Function)
            End Using
        End Function

        ''' <summary>
        ''' Asks for the newest version: pWantVersion and pFilename are set, and pExistPrevious
        ''' tells whether it is newer than pHaveVersion.
        ''' </summary>
        Public Function CheckForNewVersion(ByVal pRELUid As String, ByVal pHaveVersion As Version, ByRef pWantVersion As Version, ByRef pFilename As String, ByRef pExistPrevious As Boolean) As Int16
            Dim lStatus As Int16

            Using lClient As BTRF03ServiceSL.Client = OpenClient(mUri)
                Dim lTWiuseVersionStruct As TWiuseVersionStruct = lClient.WIU00_GetWiuseVersion_V0(pRELUid, pHaveVersion.ToString)
                lStatus = lTWiuseVersionStruct.TGLBReturn.ReturnCode
                If lStatus = 0 Then
                    pWantVersion = Version.Parse(lTWiuseVersionStruct.VersionNr)
                    pFilename = lTWiuseVersionStruct.DownloadFileName
                    pExistPrevious = pWantVersion > pHaveVersion
                End If
            End Using

            Return lStatus
        End Function

        ''' <summary>
        ''' Downloads the installer pFileName into the temp folder and starts it.
        ''' </summary>
        Public Function DownloadNewVersion(ByVal pRELUid As String, ByVal pFileName As String) As Int16
            Dim lStatus As Int16
            Dim lFilePath As String = Path.Combine(Path.GetTempPath, Path.GetFileName(pFileName))

            Using lClient As BTRF03ServiceSL.Client = OpenClient(mUri)
                lStatus = ReceiveFile(lFilePath, Function(pPartIdx As Int64) lClient.WIU00_GetWiuseVersionPart_V0(pRELUid, pFileName, pPartIdx))
            End Using
            If lStatus = 0 Then
                Process.Start(lFilePath)
            End If

            Return lStatus
        End Function

        ''' <summary>
        ''' Writes parts 0, 1, ... TotalParts - 1 one after the other to pFilePath; the file must come
        ''' out TotalSize long. A part with a ReturnCode stops it with that code.
        ''' </summary>
        Private Function ReceiveFile(ByVal pFilePath As String, ByVal pGetPart As Func(Of Int64, TFileCopyStruct)) As Int16
            Dim lStatus As Int16
            Dim lPartIdx As Int64 = 0
            Dim lTFileCopyStruct As TFileCopyStruct

            Using lFileStream As New FileStream(pFilePath, FileMode.Create, FileAccess.Write)
                Do
                    lTFileCopyStruct = pGetPart(lPartIdx)
                    lStatus = lTFileCopyStruct.TGLBReturn.ReturnCode
                    If lStatus <> 0 Then Exit Do
                    If lTFileCopyStruct.PartData IsNot Nothing Then lFileStream.Write(lTFileCopyStruct.PartData, 0, lTFileCopyStruct.PartData.Length)
                    lPartIdx += 1
                Loop While lPartIdx < lTFileCopyStruct.TotalParts
                If lStatus = 0 AndAlso lFileStream.Length <> lTFileCopyStruct.TotalSize Then
                    lStatus = -100
                End If
            End Using

            Return lStatus
        End Function

    End Class

End Namespace
