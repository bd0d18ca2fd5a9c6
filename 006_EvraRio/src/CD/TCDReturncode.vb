' Negative Short return codes for invalid data, and for duplicate or failed set operations on each
' entity.
Namespace CD

    Public Class TCDReturncode

        ' Return codes
        Public Const cDataNotValid As Short = -1250
        ''' <summary>
        ''' From -1251 the codes run in duplicate-then-set pairs, one pair per entity. For example,
        ''' Compa uses -1251 and -1252, and Resou uses -1261 and -1262.
        ''' </summary>
        Public Const cDuplicateCompa As Short = -1251
        Public Const cSetCompa As Short = -1252
        Public Const cDuplicateDepar As Short = -1253
        Public Const cSetDepar As Short = -1254
        Public Const cDuplicateEmplo As Short = -1255
        Public Const cSetEmplo As Short = -1256
        Public Const cDuplicateEnter As Short = -1257
        Public Const cSetEnter As Short = -1258
        Public Const cDuplicatePriva As Short = -1259
        Public Const cSetPriva As Short = -1260
        Public Const cDuplicateResou As Short = -1261
        Public Const cSetResou As Short = -1262

    End Class

End Namespace
