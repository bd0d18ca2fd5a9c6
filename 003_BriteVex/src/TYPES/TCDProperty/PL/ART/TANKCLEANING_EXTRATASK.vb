' Gives one fixed GUID string the name AssignedToCustomer.
Namespace TYPES.TCDProperty.PL.ART
    Public Class TANKCLEANING_EXTRATASK

        Public Const AssignedToCustomer As String = "{5A3B40D3-76CE-4E12-A059-B7532F4F4047}"
    End Class
End Namespace
