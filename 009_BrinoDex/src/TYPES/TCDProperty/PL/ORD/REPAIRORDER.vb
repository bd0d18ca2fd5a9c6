Namespace TYPES.TCDProperty.PL.ORD
    Public Class REPAIRORDER

        ''' <summary>
        ''' Its GUID differs from ORDERPLANNINGDETAIL.Containernumber, so the values stay separate.
        ''' </summary>
        Public Const ContainerNumber = "{FB5E0DD5-6409-45DD-935C-E7EC05759D3A}"

    End Class
End Namespace
