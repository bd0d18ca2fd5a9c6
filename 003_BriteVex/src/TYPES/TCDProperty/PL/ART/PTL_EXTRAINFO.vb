' Gives two fixed GUID strings the names UrlPhotoOrder and UrlOrder. The values are GUIDs, not
' URLs.
Namespace TYPES.TCDProperty.PL.ART
    Public Class PTL_EXTRAINFO

        Public Const UrlPhotoOrder As String = "{929BBFB4-2A7D-432F-AB14-A19703BE8CCA}"
        Public Const UrlOrder As String = "{5174D3BA-10A2-4BDC-BA72-1E50CF3428CA}"

    End Class
End Namespace
