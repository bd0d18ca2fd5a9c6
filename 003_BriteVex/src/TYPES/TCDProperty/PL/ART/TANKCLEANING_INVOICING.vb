' Gives two fixed GUID strings the names QuantityIncluded and Supplement, for tank cleaning
' invoicing.
Namespace TYPES.TCDProperty.PL.ART
    Public Class TANKCLEANING_INVOICING
        Public Const QuantityIncluded As String = "{BA3EFA3A-F0CA-4460-A2A2-7E4807C7E540}"
        Public Const Supplement As String = "{F03C182D-FF26-4616-A198-3BA64FFD5BB6}"
    End Class
End Namespace
