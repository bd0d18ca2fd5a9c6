' Reserved flags stored as Short values 0 and 1, and the pointer field names for each entity.
Namespace CD

    Public Class TCDPointer
        ' Reserved
        Public Const cNonReserved As Short = 0
        Public Const cReserved As Short = 1

        ' Pointer
        Public Const cCategId As String = "CategId"
        Public Const cCompaId As String = "CompaId"
        Public Const cDeparId As String = "DeparId"
        Public Const cEmploId As String = "EmploId"
        Public Const cEnterId As String = "EnterId"
        Public Const cGroupId As String = "GroupId"
        Public Const cResgrId As String = "ResgrId"
        Public Const cPrivaId As String = "PrivaId"
        ''' <summary>
        ''' The root uses the prefixed form RELRelat_XXX, unlike the plain Id names above it.
        ''' </summary>
        Public Const cRoot As String = "RELRelat_XXX"
        Public Const cResouId As String = "ResouId"
    End Class

End Namespace
