' Builds a V1 collection structure by converting each pricelist item with its own FillStruct_V1,
' in collection order.
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRLSTCollObsExt
''' <para>Table: Pricelist 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRLSTCollObsExt
    Inherits TINVPRLSTCollObsBase


#Region "Generated Code: Methods"

    Public Function FillStruct_V1() As STRUCT.TINVPRLSTCollStruct_V1
        Dim lTINVPRLSTCollStruct As New STRUCT.TINVPRLSTCollStruct_V1
        lTINVPRLSTCollStruct.TGLBReturn = New WellaVan.STRUCT.TGLBReturnStruct
        ' Sizes the array to exactly Count entries. An empty collection gives ReDim to -1, which
        ' yields a zero-length array, and the loop does not run.
        ReDim lTINVPRLSTCollStruct.TINVPRLSTStructColl(Me.Count - 1)
        For i As Integer = 0 To Me.Count - 1
            lTINVPRLSTCollStruct.TINVPRLSTStructColl(i) = Me.Item(i).FillStruct_V1
        Next
        Return lTINVPRLSTCollStruct
    End Function

#End Region
End Class
End Namespace
