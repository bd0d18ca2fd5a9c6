' Error-code constants for order searching, each a distinct brace-wrapped GUID string, referenced
' as SearchOrders.ArticleEmpty and the like. NoCategory is separate from the NoCategorySelected
' codes elsewhere.
Namespace TORDErrorHandling.PBLOrderOverviewExt

    Public Class SearchOrders

        Public Const ArticleEmpty = "{C7CA155D-CEB1-4FAF-9733-7006B9BDC0A5}"
        Public Const NoCategory = "{19756C73-0F06-48B2-9ADD-78B4B02316DE}"
        Public Const BeginAndEndOrderNrWrong = "{33C502B8-609B-4B17-8E3C-62A776111BEE}"

        Public Const BeginAndEndPeriodWrong = "{E4B55792-555A-4957-8911-2A75F4C7EC22}"
        Public Const OrderRangeTooLong = "{947B566A-40D1-4F71-B18B-5823A977FAFD}"
        Public Const PeriodRangeTooLong = "{75115EE5-C408-46FB-9771-231E754C836C}"
        Public Const NoCustomerId = "{F8E11E7C-E18D-40E0-AADD-BBDF666B6BD8}"

    End Class

End Namespace
