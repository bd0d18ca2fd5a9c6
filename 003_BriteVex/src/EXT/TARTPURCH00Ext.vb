' Adds a check for duplicate entries to the serializable TARTPURCH collection.
Namespace EXT
<Serializable()> _
Public Class TARTPURCHCollExt
    Inherits BriteVex.BASE.TARTPURCHCollBase

    ''' <summary>
    ''' True when some entry matches the given one on fldArticleName and on fldSupplierPointerTable,
    ''' fldSupplierPointerCd and fldSupplierPointerId; other fields are ignored. A Nothing argument
    ''' or an empty collection gives False, and the loop stops at the first match.
    ''' </summary>
    Public Function Exists(pTARTPURCH As TARTPURCHExt) As Boolean
        Dim LvResult As Boolean
        If pTARTPURCH IsNot Nothing Then
            For Each LvPURCH As TARTPURCHExt In Me
                If LvPURCH.fldArticleName = pTARTPURCH.fldArticleName AndAlso
                    LvPURCH.fldSupplierPointerTable = pTARTPURCH.fldSupplierPointerTable AndAlso
                    LvPURCH.fldSupplierPointerCd = pTARTPURCH.fldSupplierPointerCd AndAlso
                    LvPURCH.fldSupplierPointerId = pTARTPURCH.fldSupplierPointerId Then
                    LvResult = True
                    Exit For
                End If
            Next
        End If
        Return LvResult
    End Function

End Class

<Serializable()> _
Public Class TARTPURCHCollObsExt
    Inherits BriteVex.BASE.TARTPURCHCollObsBase

End Class
End Namespace
