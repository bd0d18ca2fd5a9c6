Namespace Global.LyGLB00T.Errors

''' <summary>
''' Error reporting of the business objects: keeps the last error code and tells the UI when it is
''' to be shown. Returns False, so a check can refuse with "Return REPORT_ERROR(...)".
''' </summary>
Public Module ERROR_REPORTING

    Public Property LAST_ERROR As String

    Public Event ERROR_SHOWN(pCode As String)

    Public Function REPORT_ERROR(pCode As String, pShow As Boolean) As Boolean
        LAST_ERROR = pCode
        If pShow Then RaiseEvent ERROR_SHOWN(pCode)
        Return False
    End Function

End Module

End Namespace
