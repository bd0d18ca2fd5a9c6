''' <summary>
''' Numeric operation codes that name commands sent between parts of the program, such as toward a
''' server or a PLC. They are nested in a class, so callers address them as OPCOD.OperationCodes.
''' The codes are grouped by numeric range and by prefix.
''' </summary>
Public Class OPCOD
    ''' <summary>
    ''' Every member has an explicit value, so reordering or inserting members does not renumber
    ''' existing ones. Codes 1 to 7 are the system-wide GLB commands.
    ''' </summary>
    Public Enum OperationCodes
        'System-wide commands first
        GLBIAmAlive = 1
        GLBShutDown = 2
        GLBRestart = 3
        GLBEcho = 4
        GLBWriteToConfigAndRestart = 5
        GLBHeartbeatAndRestart = 6
        GLBPLCCommunications = 7

        ''' <summary>
        ''' Codes from 100000 form the MAC group. The values are not contiguous; for example, 100001
        ''' and 100011 are not assigned.
        ''' </summary>
        MACSendUserReferenceToIPC = 100000

        MACUpsertCompoDataToServer = 100002
        MACSendPausesDataToServer = 100003
        MACSendNewGroupDataToServer = 100004
        MACSendNewBOMDataToServer = 100005
        MACSendShiftPauseDataToServer = 100006
        MACSendRefreshCompTDataToServer = 100007
        MACSendStartOrdersToServerData = 100008
        MACSendNewOrderToServerData = 100009
        MACSendStopOrdersToServer = 100010
        MACSendUserTimeDataToServer = 100012
        MACSendNewComponentDataToServer = 100013
        MACSendPauseOrdersUserDataToServer = 100016
        MACSendStopPauseOrdersUserDataToServer = 100017
        MACSendStartRapidToPLC = 100018
        MACSendStopRapidToPLC = 100019
        MACSendAbortRapidToPLC = 100020
        MACSendStartRapidToServer = 100021
        MACSendStopRapidToServer = 100022
        MACSendUpdateZoneDataToServer = 100023
        MACSendNewZoneDataToServer = 100024
        MACSendUpsertZonesDataToServer = 100025
        MACSendUpdateRapidStatusToServer = 100026
        MACSendRapidStartProductionToServer = 100027
        MACSendStopRapidProcessedToPLC = 100028
        MACSendUpdateBOMSTToServer = 100029
        MACSendNewProductionMethodToServer = 100030
        MACUpsertProductionMethodToServer = 100031
        MACUpdateBOM = 100032
        MACSendRapidAbortToServer = 100033
        MACSendResetRapidFromStartingProductionToServer = 100034
        MACRequestReportAvgBOMProductionTimesFromServer = 100035
        ''' <summary>
        ''' Codes from 200000 form the USR group, covering user, group, group-membership and
        ''' privilege data.
        ''' </summary>
        USRSendUserDataToServer = 200000
        USRSetGroupMemberShipToServer = 200001
        USRDeleteGroupMemberShipToServer = 200002
        USRSendGroupDataToServer = 200003
        USRSetPriviDataToServer = 200004
        USRRemovePriviDataToServer = 200005
        USRSetUSRUserEncryptedToServer = 200006
        USRSetUSRGroup = 200007

    End Enum


End Class
