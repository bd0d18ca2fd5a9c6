Namespace Global.LyGLB00T.Errors

''' <summary>
''' Error reporting of the business objects: keeps the last error code (pShow tells whether the UI is
''' to show it). Returns False, so a check can refuse with "Return REPORT_ERROR(...)".
''' </summary>
Public Module ERROR_REPORTING

    Public Property LAST_ERROR As String

    Public Function REPORT_ERROR(pCode As String, pShow As Boolean) As Boolean
        LAST_ERROR = pCode
        Return False
    End Function

End Module

End Namespace
