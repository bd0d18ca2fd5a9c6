' Adds a lookup by name to the observable collection; the plain collection adds nothing to its
' base.
Imports WellaVan

Namespace EXT
<System.Serializable()> Public Class TRELResouCollExt : Inherits BASE.TRELRESOUCollBase
End Class
<Serializable()>
Public Class TRELResouCollObsExt : Inherits BASE.TRELRESOUCollObsBase

    ''' <summary>
    ''' Names are trimmed and upper-cased before comparing, so "pump " matches "PUMP", and the loop
    ''' stops at the first hit. With no match, pTRELResou and pContainsReosurce keep the values the
    ''' caller passed in.
    ''' </summary>
    Public Function SearchForReouceByName(pName As String, ByRef pContainsReosurce As Boolean, ByRef pTRELResou As TRELResouExt, ByRef pException As GLBExceptionBase) As GLBReturnCode
        Dim vReturnCode As New GLBReturnCode

        For Each vTRELResouExt As TRELResouExt In Me.Items
            If pName.Trim.ToUpper = vTRELResouExt.fldName.Trim.ToUpper Then
                pTRELResou = vTRELResouExt
                pContainsReosurce = True
                Exit For
            End If
        Next

        Return vReturnCode
    End Function
End Class
End Namespace
