Imports BriteVex.ARTICLES.M_CLASSES
Imports BriteVex.LANGUAGES.M_CLASSES
Imports BriteVex.SUPPLIERS.M_CLASSES
Imports BriteVex.SUPPLIERS.V_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports Xunit

' The business objects on A_ADO against the PostgreSQL database that .ci/run starts.
Public Class AdoBusinessObjectTests

    ''' <summary>
    ''' Each fact saves its own rows to the database and looks them up again by the ID the save
    ''' assigns.
    ''' </summary>
    <Fact>
    Public Sub NewLanguageIsActiveAndIsFoundAgainAfterSave()
        Dim lLanguage As New B_LANGUAGE
        ' A new language starts out active.
        Assert.True(lLanguage.ACTIVE)
        Assert.True(lLanguage.CLASS_DB_MAIN.SAVE())
        ' The ID is nullable and is filled by the first SAVE. The second SAVE must keep that ID,
        ' so it updates the same row.
        Dim lID = lLanguage.ID
        lLanguage.ACTIVE = False
        Assert.True(lLanguage.CLASS_DB_MAIN.SAVE())
        Assert.Equal(lID, lLanguage.ID)

        Dim lRead As New B_LANGUAGE
        ' A separate object loaded by that ID must see the ACTIVE = False written by the second
        ' save.
        Assert.True(lRead.CLASS_DB_MAIN.LOAD(lID.Value))
        Assert.False(lRead.ACTIVE)
    End Sub

    <Fact>
    Public Sub SupplierViewFillsTheRecordsItsFilterSelects()
        Dim lSupplier As New B_SUPPLIERS
        Assert.True(lSupplier.CLASS_DB_MAIN.SAVE())

        Dim lSuppliers As New VF_SUPPLIERS
        ' The ID filter narrows the view to the one supplier just saved. Assert.Single fails on
        ' zero rows or on several.
        lSuppliers.CLASS_DB.SET_FILTER("ID", lSupplier.ID)
        Assert.True(lSuppliers.FILL())
        Assert.Equal(lSupplier.ID, Assert.Single(lSuppliers).ID)
    End Sub

    <Fact>
    Public Sub PeriodFromAfterToIsRefusedAndOtherwiseSaved()
        Dim lInfo As New B_GLOBAL_STOCK_INFO With {.FROM_DATE = #2026-03-01#, .TO_DATE = #2026-02-01#}
        ' FROM_DATE after TO_DATE is refused: SAVE gives False, no ID is assigned, and LAST_ERROR
        ' holds "INVALID_INPUT".
        Assert.False(lInfo.CLASS_DB_MAIN.SAVE())
        Assert.Null(lInfo.ID)
        Assert.Equal("INVALID_INPUT", LAST_ERROR)

        ' With the period set from 1 to 31 March, the same object saves and reads back with that
        ' end date.
        lInfo.TO_DATE = #2026-03-31#
        Assert.True(lInfo.CLASS_DB_MAIN.SAVE())
        Dim lRead As New B_GLOBAL_STOCK_INFO
        Assert.True(lRead.CLASS_DB_MAIN.LOAD(lInfo.ID.Value))
        Assert.Equal(#2026-03-31#, lRead.TO_DATE.Value)
    End Sub

    <Fact>
    Public Sub PrivateFilterIsReadForItsUserOnly()
        ' A random user id keeps this filter apart from the rows of other runs.
        Dim lUser = New Random().Next(1000, 1000000)
        Dim lFilter As New B_FILTER_USER With {.USER_ID = lUser}
        Assert.True(lFilter.CLASS_DB_MAIN.SAVE())

        ' GET_PRIVATE_FILTERS depends on the current session user. Switching from the saving user
        ' to another user changes its result from the filter's ID to Nothing.
        CLASS_SESSION.CURRENT_SESSION.CURRENT_USER.ID = lUser
        Assert.Equal(lFilter.ID, lFilter.GET_PRIVATE_FILTERS())
        CLASS_SESSION.CURRENT_SESSION.CURRENT_USER.ID = lUser + 1
        Assert.Null(lFilter.GET_PRIVATE_FILTERS())
    End Sub

End Class
