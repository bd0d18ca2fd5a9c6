' Holds price-list UI records in plain and observable collections. Each record pairs the price
' list already downloaded with the one on the server and derives a new-version flag from the two.
' The flag is computed on every read and re-announced whenever either side is replaced, so a view
' bound to it updates without a separate notification. Clear gives both sides fresh empty objects
' instead of Nothing. Option Compare Text makes String comparisons with = in this file
' case-insensitive.
Option Compare Text

Imports NorriNix.BASE
Imports NorriNix.EXT
Imports NorriNix.TYPES
Imports DaltaDex.TYPES


''' <summary>
''' TRIAL 
''' Contains details of all pricelists downloaded at start from centrym
''' </summary>
Public Class TPriceListUIColl2Type
    Inherits ObjectModel.Collection(Of TPricelistInfoUI2Type)
End Class

''' <summary>
''' Observable form of the collection above, so bound lists follow additions and removals.
''' </summary>
Public Class TPriceListUICollObs2Type
    Inherits ObjectModel.ObservableCollection(Of TPricelistInfoUI2Type)
End Class

''' <summary>
''' Contains details of all pricelists downloaded at start from centrym
''' </summary>
Public Class TPriceListUICollType
    Inherits ObjectModel.Collection(Of TPricelistInfoUIType)
End Class

''' <summary>
''' Contains details of all pricelists downloaded at start from centrym
''' </summary>
Public Class TPriceListUICollObsType
    Inherits ObjectModel.ObservableCollection(Of TPricelistInfoUIType)
End Class

''' <summary>
''' Contains a pricelist with some UI related fields
''' used in lybas01t/messagehandler/tPRCLSTMessageHandler
''' </summary>
Public Class TPricelistInfoUI2Type
    Inherits TBaseType

#Region "fields"
    ''' <summary>
    ''' Backing fields of the flx-prefixed record; the two pricelist fields feed
    ''' flxNewVersionAvailable.
    ''' </summary>
    Private pvflxEndpoint As String
    Private pvflxEndpointId As Long
    Private pvflxFileName As String
    Private pvflxReturncode As Int16
    Private pvflxTARTTrans As BriteVex.EXT.TARTTransExt
    Private pvflxTINVPricelistDownloaded As NorriNix.TYPES.TINVPricelistType
    Private pvflxTINVPricelistServer As NorriNix.TYPES.TINVPricelistType

#End Region

#Region "constructors"

#End Region

#Region "properties"
    Public Property flxEndpoint() As String
        Get
            Return Me.pvflxEndpoint
        End Get
        Set(ByVal value As String)
            pvflxEndpoint = value
            NotifyPropertyChanged("flxEndpoint")
        End Set
    End Property

    Public Property flxEndpointId() As Long
        Get
            Return Me.pvflxEndpointId
        End Get
        Set(ByVal value As Long)
            pvflxEndpointId = value
            NotifyPropertyChanged("flxEndpointId")
        End Set
    End Property

    Public Property flxFileName() As String
        Get
            Return Me.pvflxFileName
        End Get
        Set(ByVal value As String)
            pvflxFileName = value
            NotifyPropertyChanged("flxFileName")
        End Set
    End Property

    Public ReadOnly Property flxNewVersionAvailable As Boolean
        Get
            ' Starts at True, so a missing downloaded or server pricelist counts as a new version
            ' being available.
            Dim lvNewVersion As Boolean = True

            If flxTINVPricelistDownloaded IsNot Nothing AndAlso flxTINVPricelistServer IsNot Nothing Then
                ' Only a matching endpoint id together with a matching version clears the flag;
                ' e.g. both on endpoint 7 with versions 3 and 4 still give True.
                If flxTINVPricelistDownloaded.flxEndpointId = flxTINVPricelistServer.flxEndpointId AndAlso
                flxTINVPricelistDownloaded.flxVersion = flxTINVPricelistServer.flxVersion Then
                    lvNewVersion = False
                End If
            End If
            Return lvNewVersion
        End Get
    End Property

    Public Property flxReturncode() As Int16
        Get
            Return Me.pvflxReturncode
        End Get
        Set(ByVal value As Int16)
            pvflxReturncode = value
            NotifyPropertyChanged("flxReturncode")
        End Set
    End Property

    Public Property flxTARTTrans() As BriteVex.EXT.TARTTransExt
        Get
            Return Me.pvflxTARTTrans
        End Get
        Set(ByVal value As BriteVex.EXT.TARTTransExt)
            pvflxTARTTrans = value
            NotifyPropertyChanged("flxTARTTrans")
        End Set
    End Property

    Public Property flxTINVPricelistDownloaded() As NorriNix.TYPES.TINVPricelistType
        Get
            Return Me.pvflxTINVPricelistDownloaded
        End Get
        Set(ByVal value As NorriNix.TYPES.TINVPricelistType)
            pvflxTINVPricelistDownloaded = value
            NotifyPropertyChanged("flxTINVPricelistDownloaded")
            ' The flag reads this value, so it is announced here as well; the server setter does
            ' the same.
            NotifyPropertyChanged("flxNewVersionAvailable")
        End Set
    End Property

    Public Property flxTINVPricelistServer() As NorriNix.TYPES.TINVPricelistType
        Get
            Return Me.pvflxTINVPricelistServer
        End Get
        Set(ByVal value As NorriNix.TYPES.TINVPricelistType)
            pvflxTINVPricelistServer = value
            NotifyPropertyChanged("flxTINVPricelistServer")
            NotifyPropertyChanged("flxNewVersionAvailable")
        End Set
    End Property

#End Region

#Region "methods"
    ''' <summary>
    ''' Assigns new empty instances through the setters, so both pricelists are non-null afterwards
    ''' and the flag then depends only on the values those new objects carry.
    ''' </summary>
    Public Overrides Sub Clear()
        flxEndpoint = String.Empty
        flxEndpointId = 0
        flxFileName = String.Empty
        flxReturncode = 0

        flxTARTTrans = New BriteVex.EXT.TARTTransExt

        flxTINVPricelistDownloaded = New NorriNix.TYPES.TINVPricelistType
        flxTINVPricelistServer = New NorriNix.TYPES.TINVPricelistType
    End Sub
#End Region

End Class

''' <summary>
''' Contains a pricelist with some UI related fields
''' used in lybas01t/messagehandler/tPRCLSTMessageHandler
''' </summary>
Public Class TPricelistInfoUIType
    Inherits TBaseType

#Region "fields"
    Private pvFileName As String
    ''' <summary>
    ''' TARTTrans takes no part in the version check.
    ''' </summary>
    Private pvTARTTrans As BriteVex.EXT.TARTTransExt
    Private pvTINVPRLSTDownloaded As NorriNix.EXT.TINVPRLSTExt
    Private pvTINVPRLSTServer As NorriNix.EXT.TINVPRLSTExt
#End Region

#Region "constructors"

#End Region

#Region "properties"
    Public Property FileName() As String
        Get
            Return Me.pvFileName
        End Get
        Set(ByVal value As String)
            pvFileName = value
            NotifyPropertyChanged("FileName")
        End Set
    End Property

    ''' <summary>
    ''' Same rule as flxNewVersionAvailable, matched on fldTBL_INVPRGRP00_ID and fldVersion: True
    ''' unless both sides exist and agree on both fields.
    ''' </summary>
    Public ReadOnly Property NewVersionAvailable As Boolean
        Get
            Dim lvNewVersion As Boolean = True

            If TINVPRLSTServer IsNot Nothing AndAlso TINVPRLSTDownloaded IsNot Nothing Then
                If TINVPRLSTServer.fldTBL_INVPRGRP00_ID = TINVPRLSTDownloaded.fldTBL_INVPRGRP00_ID AndAlso
                TINVPRLSTServer.fldVersion = TINVPRLSTDownloaded.fldVersion Then
                    lvNewVersion = False
                End If
            End If
            Return lvNewVersion
        End Get
    End Property

    Public Property TARTTrans() As BriteVex.EXT.TARTTransExt
        Get
            Return Me.pvTARTTrans
        End Get
        Set(ByVal value As BriteVex.EXT.TARTTransExt)
            pvTARTTrans = value
            NotifyPropertyChanged("TARTTrans")
        End Set
    End Property

    Public Property TINVPRLSTServer() As NorriNix.EXT.TINVPRLSTExt
        Get
            Return Me.pvTINVPRLSTServer
        End Get
        Set(ByVal value As NorriNix.EXT.TINVPRLSTExt)
            pvTINVPRLSTServer = value
            NotifyPropertyChanged("TINVPRLSTServer")
            ' Announces NewVersionAvailable because it is derived from this value;
            ' TINVPRLSTDownloaded does the same.
            NotifyPropertyChanged("NewVersionAvailable")
        End Set
    End Property

    Public Property TINVPRLSTDownloaded() As NorriNix.EXT.TINVPRLSTExt
        Get
            Return Me.pvTINVPRLSTDownloaded
        End Get
        Set(ByVal value As NorriNix.EXT.TINVPRLSTExt)
            pvTINVPRLSTDownloaded = value
            NotifyPropertyChanged("TINVPRLSTDownloaded")
            NotifyPropertyChanged("NewVersionAvailable")
        End Set
    End Property
#End Region

#Region "methods"
    ''' <summary>
    ''' As in the other record, Clear leaves both pricelists as fresh non-null instances rather than
    ''' Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        FileName = String.Empty
        TARTTrans = New BriteVex.EXT.TARTTransExt
        TINVPRLSTDownloaded = New NorriNix.EXT.TINVPRLSTExt
        TINVPRLSTServer = New NorriNix.EXT.TINVPRLSTExt
    End Sub
#End Region

End Class
