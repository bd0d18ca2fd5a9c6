' Holds one GUID-formatted error-code constant for adding a supplier-group member.
Namespace TORDErrorHandling.PBLSuppliergroups

    Public Class MemberAdd

        Public Const SupplierAlreadyPartOfAGroup = "{7C1520E5-6D79-4258-A1B7-13808BB9BFAA}"

    End Class

End Namespace
