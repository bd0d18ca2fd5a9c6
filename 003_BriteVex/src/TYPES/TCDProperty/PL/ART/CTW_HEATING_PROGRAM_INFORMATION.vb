' Gives four fixed GUID strings names. The heating time is split over three keys, one each for the
' DD, HH and MM parts.
Namespace TYPES.TCDProperty.PL.ART
    Public Class CTW_HEATING_PROGRAM_INFORMATION
        Public Const PlcHeatingProgramTemp As String = "{4FD3C5A2-915E-4BB7-893F-0FE80013AD34}"
        Public Const PlcHeatingProgramTime_DD As String = "{D4DE7347-399F-469B-AB67-226D3FF43165}"
        Public Const PlcHeatingProgramTime_HH As String = "{3360D03C-1126-46AD-B413-CCE513113A11}"
        Public Const PlcHeatingProgramTime_MM As String = "{63172C53-324C-480B-B0A0-B15546264DEB}"
    End Class
End Namespace
