' Holds GUID-formatted error-code strings for order activation, loading and validation, one class
' per operation, with no logic. LoadOrder and ValidateOrder both define NoCategorySelected with
' different values. ActivateOrder here shares its name with the BOrderInfoSL class, but not its
' members.
Namespace TORDErrorHandling.PBLOrderExt

    Public Class ActivateOrder

        Public Const NoOrderDetailLines = "{F5B21461-E6D8-4C37-A460-A8F6D86783DE}"


    End Class

    Public Class LoadOrder

        Public Const NoCategorySelected = "{5D8FC67D-F477-4E6A-9592-6E1240B8828E}"
        Public Const NoOrderIdSelected = "{204B8D29-D0A8-4752-94FC-76D3A9119C5C}"
        Public Const NoDocTablePathFound = "{A578942C-919C-45E7-85DC-644CCB7636EE}"
        Public Const NoDocPathFound = "{584FAD4F-7B7E-4282-97A5-482088AA93EC}"

    End Class

    Public Class ValidateOrder

        Public Const AddressDifferences = "{F99B1A08-61C4-4FE8-8680-FF2F103E02E5}"
        Public Const NoCategorySelected = "{2462484F-D186-4424-8ECA-5C2A9CB5397F}"
        Public Const NoCustomerSelected = "{37169B5F-9674-462A-A193-BDB5B7E325B9}"
        Public Const NoDeliveryAddressSelected = "{002A779D-9C83-438D-B75E-52B3EF5E3EC6}"


    End Class


End Namespace
