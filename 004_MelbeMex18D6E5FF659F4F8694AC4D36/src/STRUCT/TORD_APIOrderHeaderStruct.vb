' Order header as a value structure, with vehicle details, a delivery pointer and a preferred
' supply date. The True-argument constructor exists because structures allow no parameterless one,
' and it fills strings with String.Empty and numbers with zero.
Namespace STRUCT
    Public Structure TORD_APIOrderHeaderStruct
        Public Property DeliveryRELPointerCd As String
        Public Property DeliveryRELPointerId As Long
        Public Property DeliveryRELPointerTable As String
        Public Property Licenseplate As String
        Public Property Make As String
        Public Property Model As String
        Public Property OrderNumber As Long
        ''' <summary>
        ''' Unset reads as Date.MinValue after the initializing constructor, so callers test against
        ''' that value rather than Nothing.
        ''' </summary>
        Public Property PreferredSupplyDate As Date
        Public Property Remark As String
        Public Property Status As String
        Public Property Tag As String
        Public Property VIN As String

        Sub New(pInitialize As Boolean)
            DeliveryRELPointerCd = String.Empty
            DeliveryRELPointerId = 0
            DeliveryRELPointerTable = String.Empty
            Licenseplate = String.Empty
            Make = String.Empty
            Model = String.Empty
            OrderNumber = 0
            PreferredSupplyDate = Date.MinValue
            Remark = String.Empty
            Status = String.Empty
            Tag = String.Empty
            VIN = String.Empty
        End Sub
    End Structure
End Namespace
