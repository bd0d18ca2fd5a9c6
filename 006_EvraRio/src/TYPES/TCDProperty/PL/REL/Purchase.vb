Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' Communication, email, export and FTP names repeat those in DELIVERY with different values.
    ''' Read with the class the setting was saved under.
    ''' </summary>
    Public Class PURCHASE
        ''' <summary>
        ''' Each value in this class is a distinct GUID string. CreditLimit, Valuta and
        ''' cIdentificationUID also differ from their SALES namesakes.
        ''' </summary>
        Public Const CreditLimit As String = "{BEC38FA5-DAA2-4F5D-A385-55DAB9D06F21}"
        Public Const PaymentCondition As String = "{55994DBE-ECE7-441B-A8CB-F1564ACE680D}"
        Public Const Valuta As String = "{D3E0F7EF-7A8F-423C-8000-8068AB72C55D}"

        ''' <summary>
        ''' The blank-line groupings are layout only, and each constant stands alone as its own key.
        ''' </summary>
        Public Const PurchaseCommunicationType As String = "{B9A228BF-76F1-46BF-8253-5D593AF2F0FD}"

        Public Const PurchOrderEmailFrom As String = "{7B37C0D0-3563-4ECB-9B12-5B6FA3826208}"
        Public Const PurchOrderEmailTo As String = "{A89AB59D-9C61-43B2-9CE5-7955956508C0}"
        Public Const PurchOrderEmailcc As String = "{0CD8E2E1-29B3-4632-9770-D37B452B4551}"
        Public Const PurchOrderEmailbcc As String = "{D08AE220-FCDA-47A2-8150-FBBDD1C9B9FD}"

        Public Const ExportFormat As String = "{D59454E3-556D-4FC9-BE84-378F08DCD693}"
        Public Const IncludePrices As String = "{6D1935E1-7634-4447-B6A5-8D5482A77B68}"

        Public Const FTPPath As String = "{1117C54F-2AEC-42B3-94E3-074D4201539C}"
        Public Const FTPUser As String = "{40235E0E-9E10-4B88-B1B4-F62925577F65}"
        ''' <summary>
        ''' FTPPassword, like the other members, holds a key string and not a stored password.
        ''' </summary>
        Public Const FTPPassword As String = "{45F4FDB6-BF5B-453D-A4D8-10F8961DF95A}"

        ''' <summary>
        ''' Since these are Const values, callers embed the strings when they compile, so a changed
        ''' value is seen only after they are rebuilt.
        ''' </summary>
        Public Const cIdentificationUID As String = "{C2B9F382-4D16-4B8C-AC2B-5FC5F5A73FA6}"
    End Class
End Namespace
