' Maps the original article name and gross price of a WIUSEORDER line to GUID-string keys.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD

    Public Class WIUSEORDERDETAIL
        Public Const OriginalArticleName As String = "{A0F44F85-95AF-4D5F-9721-C8CA5C43DD21}"
        Public Const OriginalArticleGrossPrice As String = "{0FA3E6CB-11A5-4477-B76F-7474113F1832}"
    End Class

End Namespace
