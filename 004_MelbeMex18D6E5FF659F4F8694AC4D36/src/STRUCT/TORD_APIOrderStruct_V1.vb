' Bundles a return status, one order header and a detail array; the constructor gives the header
' empty strings and the detail array zero length.
Imports WellaVan.STRUCT
Namespace STRUCT
    Public Structure TORD_APIOrderStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public TORD_APIOrderHeaderStruct As TORD_APIOrderHeaderStruct
        Public TORD_APIOrderDetailStructColl() As TORD_APIOrderDetailStruct_V1

        Sub New(pInitialize As Boolean)
            TGLBReturn = New TGLBReturnStruct
            TORD_APIOrderHeaderStruct = New TORD_APIOrderHeaderStruct(True)
            ' Zero-length rather than Nothing, so detail loops run zero times on a fresh order.
            ReDim TORD_APIOrderDetailStructColl(-1)
        End Sub
    End Structure
End Namespace
