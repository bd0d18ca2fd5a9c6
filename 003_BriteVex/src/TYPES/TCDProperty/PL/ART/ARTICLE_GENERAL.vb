' Gives fixed GUID strings names, one per article field, so code writes each key by name instead
' of as a literal. Because these are Const, each value is compiled into the code that uses it. A
' change here therefore reaches only code rebuilt against this class.
Namespace TYPES.TCDProperty.PL.ART
    Public Class ARTICLE_GENERAL
        Public Const Image As String = "{A707D4C8-1181-493B-A268-6EC2C43D49AB}"
        Public Const Height As String = "{DDAA52CE-D6C2-4540-AAFB-541173CDF067}"
        Public Const Length As String = "{6E033C03-C21F-48D8-8A4C-DFB1CDE7B0EA}"
        Public Const Width As String = "{7D558756-74D9-4656-BD68-14D6378FCF77}"
        Public Const Weight As String = "{462DFB40-622E-45CA-86B3-20F3779959EE}"
        Public Const HSCode As String = "{775F0E48-C8CE-45BC-A45E-75F42256870C}"
        Public Const CountryOfOrigin As String = "{36A12D74-305D-486B-A499-5CBB31073911}"
        Public Const QuantityPerPackage As String = "{F784895A-8E34-43E9-938E-A86601621FD2}"
        Public Const MinimumOrderQuantity As String = "{8EB7A2F9-DB44-4A74-8C8C-30A781610BD7}"
        Public Const Multiple As String = "{5E6F1190-0DDA-4462-8474-EC2F0305BF33}"
        Public Const PurchaseAccount As String = "{10E581DA-445E-4489-A21B-613C41DD965F}"
        Public Const SalesAccount As String = "{5FCBFE6C-6B53-45BA-815E-6D89C7EB614E}"
    End Class
End Namespace
