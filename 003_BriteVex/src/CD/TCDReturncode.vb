' Defines negative Short return codes, one per failure case, numbered without gaps from -1300 to
' -1315. Callers compare a result against these constants instead of the raw numbers.
Namespace CD
Public Class TCDReturncode
    Public Const cSetArtic As Short = -1300
    Public Const cDuplicateBom As Short = -1301
    Public Const cSetBOMST As Short = -1302
    Public Const cSetBOMCO As Short = -1303
    Public Const cDuplicateArticle As Short = -1304
    Public Const cDuplicateGroup As Short = -1305
    Public Const cSetGroup As Short = -1306
    Public Const cArticleNotValid As Short = -1307
    Public Const cGroupNotValid As Short = -1308
    Public Const cZoneIdNotFound As Short = -1309
    Public Const cNoArticlesWithBarcodeFound As Short = -1310
    Public Const cAlreadySelected As Short = -1311
    Public Const cDirectoryNotFound As Short = -1312
    Public Const cParamNotFound As Short = -1313
    Public Const cHasSelectedArticle As Short = -1314
    ''' <summary>
    ''' The next free value in this block is -1316.
    ''' </summary>
    Public Const cErrorSettingUsrSetti As Short = -1315
End Class
End Namespace
