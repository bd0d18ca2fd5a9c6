' Catalogue member record of the catalogue module (LyCAT_TYPES), which no part holds: only the empty
' instance that TINVINVDT2Ext.Clear sets is used. Serializable, because the invoice line holding it is.
Namespace Global.LyCAT_TYPES.EXT

    <Serializable()>
    Public Class TCATCatmeExt
    End Class

End Namespace
