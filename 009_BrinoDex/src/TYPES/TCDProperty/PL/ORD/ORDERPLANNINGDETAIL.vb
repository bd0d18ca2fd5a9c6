Namespace TYPES.TCDProperty.PL.ORD
    ''' <summary>
    ''' Keys for planning lines. None of these GUIDs equals a key in ORDER or REPAIRORDER, so a
    ''' value stored under a planning-line key stays apart from header and repair-order values, even
    ''' where the names match.
    ''' </summary>
    Public Class ORDERPLANNINGDETAIL

        Public Const ActionDate = "{EABDF272-06D1-4EE6-BB07-472AA3D93F09}"
        Public Const Bonnummer = "{EB461E9D-9B40-47EE-9416-5CFA40D1A87F}"
        Public Const Driver = "{871DC223-C34E-4ECC-AFC1-3EA070FC89AE}"
        Public Const Containernumber = "{31C2BF53-FE40-4C11-9DAC-FEE0DA534C37}"
        Public Const ActionTime = "{BA1A68D4-ED99-4982-95FF-8FEEB963F059}"
        Public Const TruckType = "{9A762E0B-0F75-45BD-B0FE-6964567B5370}"
        Public Const ContactInfo = "{A36C4410-F126-456B-A8F6-B3C01C15F1A2}"
        ''' <summary>
        ''' Its GUID differs from ORDERDETAIL.MaxOnPurchaseOrder, so planning lines and order lines
        ''' keep separate values.
        ''' </summary>
        Public Const MaxOnPurchaseOrder = "{24FB569A-4D0C-4D54-80F7-89F331E45937}"
        Public Const CycleDays = "{D389872D-27CD-4A2D-826A-7BC7E919897C}"

    End Class

End Namespace
