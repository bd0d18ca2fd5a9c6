' Adds a lookup by description to the observable resource-group collection; the plain collection
' adds nothing.
Imports WellaVan

Namespace EXT
<System.Serializable()> Public Class TRELResgrCollExt : Inherits BASE.TRELRESGRCollBase
End Class

<Serializable()>
Public Class TRELResgrCollObsExt : Inherits BASE.TRELRESGRCollObsBase

    ''' <summary>
    ''' Descriptions are trimmed and upper-cased before comparing, so " Team a" matches "TEAM A".
    ''' The first match is returned through pTRELResgr, and pContainsReosurceGroup is set to True.
    ''' With no match, both ByRef arguments keep the values the caller passed in.
    ''' </summary>
    Public Function SearchForReouceGroupByDecription(pDescription As String, ByRef pContainsReosurceGroup As Boolean, ByRef pTRELResgr As TRELResgrExt, ByRef pException As GLBExceptionBase) As GLBReturnCode
        Dim vReturnCode As New GLBReturnCode

        For Each vTRELResGrExt As TRELResgrExt In Me.Items
            If pDescription.Trim.ToUpper = vTRELResGrExt.fldDescription.Trim.ToUpper Then
                pTRELResgr = vTRELResGrExt
                pContainsReosurceGroup = True
                Exit For
            End If
        Next

        Return vReturnCode
    End Function
End Class
End Namespace
