Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' Holds six distinct brace-wrapped GUID string constants. Renaming one leaves its key value
    ''' unchanged, while editing a value turns it into a different key.
    ''' </summary>
    Public Class EXTERNAL_LINKS
        Public Const ExternalId As String = "{AE9DC4F3-A538-40C7-A912-DA2DC6A630FF}"
        Public Const EclicId As String = "{029D2D16-8A76-45AE-BE43-27F485766013}"
        Public Const MundoId As String = "{242431E4-1E96-4406-B508-807CDDFA3C99}"
        Public Const SalesLedgerCompanyCode As String = "{FFB27161-3ED0-4181-A25E-852402B32FAC}"
        Public Const CompanyGroupCode As String = "{47E07EB0-2661-488C-B410-D0F3C769374E}"
        Public Const EclicMasterVatId As String = "{D535D9EB-CCA7-43CD-8EA9-2534D987D875}"
    End Class
End Namespace
