' Maps the line-level fields of a FENVODORORDER order, such as line number, product code and price
' unit, to fixed GUID-string keys. This pairs with the header keys in FENVODORORDER.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD

    Public Class FENVODORORDERDETAIL
        Public Const POLineNumber As String = "{95FCDAF9-1FEF-4C1A-98E1-853DEE88FCAD}"
        Public Const ProductCode As String = "{CF37B71B-40AD-4C0D-A799-94A2DC8EAAA3}"
        Public Const ContractId As String = "{1ED0EF9D-9017-4CFF-AE4C-5FF7D035D6F1}"
        Public Const RequiredByDate As String = "{E937B182-DEED-4BC4-80BC-AAB2B316105A}"
        Public Const POLineTextMessage As String = "{46DFAAC1-552C-4876-BFAB-B1BAF97B0B7A}"
        Public Const PriceUnit As String = "{DDB8D9E5-A0B5-4029-A18E-15F49B4E1442}"
    End Class
End Namespace
