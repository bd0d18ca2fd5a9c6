' Error-code constants for adding a target, each a distinct brace-wrapped GUID string. AddTarget
' has no members other than these five constants.
Namespace TORDErrorHandling.PBLPurchaseToTarget


    Public Class AddTarget

        Public Const NoRelationSelected = "{9BE13A1E-D78D-4524-BAFB-2E5EF81599B4}"
        Public Const NoCorrectDates = "{F9967464-877A-41FE-B811-759DF2824CD3}"
        Public Const NoTarget = "{E02B13D1-2876-479B-87BE-A22E64E782DB}"
        Public Const NoBrandSelected = "{8349D854-562E-4F71-AC74-A23B9850D55E}"
        Public Const EndDatePassed = "{EDF876FD-A9F2-4839-AE75-AF55FACB519D}"

    End Class

End Namespace
