' Named GUID string constants for periodic invoice cycle and start date properties of cyclic
' orders.
Namespace TYPES.TCDProperty.PL.ORD
    Public Class CYCLICORDER

        Public Const ActivePeriodicInvoiceCycle = "{96335524-EB91-4DD6-8C9B-069EA8ED5084}"
        Public Const PeriodicInvoiceCycle = "{77E41E6F-7E53-4397-958C-B6535C0F783E}"
        Public Const PeriodicStartDate = "{F2E05A1F-8A39-4635-8D32-71AE27E19231}"

    End Class
End Namespace
