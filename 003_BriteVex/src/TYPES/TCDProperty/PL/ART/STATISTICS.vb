' Gives seven fixed GUID strings names for throughput figures, period, number of orders and
' quantity.
Namespace TYPES.TCDProperty.PL.ART
    Public Class STATISTICS
        ''' <summary>
        ''' These four values are written in lower-case hex and the rest in upper case. A
        ''' case-sensitive string comparison must match each spelling exactly.
        ''' </summary>
        Public Const AverageThroughput As String = "{89b7332b-0f15-4cb0-b416-f9f559501f72}"
        Public Const MinThroughput As String = "{798ecab3-0ebc-4404-a3c6-31cd91ac0059}"
        Public Const MaxThroughput As String = "{ff551abe-3120-4c63-ba97-5f9bd51d133d}"
        Public Const LastThroughput As String = "{fe4c4b7d-14ca-4e0d-80f2-738b7ef9e736}"
        Public Const Period As String = "{0F8CD029-A6E0-4939-BD61-FC1919694C06}"
        Public Const NumberOfOrders As String = "{6CDC6FBC-80C4-4A0E-8F25-2F414726DDD1}"
        Public Const Quantity As String = "{7196FC5D-FEA4-4EEE-8789-0052DD6C0FE6}"

    End Class
End Namespace
