' Defines the output file formats XLSX, TXT, XML and CSV as constants. Building a
' TCDORDSUPDNFormatColl fills its observable list with one TORDSUPDNFormatType entry per format,
' in that fixed order. Each entry uses the format code as its description too.
Imports BrinoDex.TYPES

Namespace CD
Public Class TCDORDSUPDNFormatColl
    Property TORDSUPDNFormatCollObs As New TORDSUPDNFormatCollObsType()

    ''' <summary>
    ''' A new object is made for each entry after the previous Add, so each list item stays
    ''' separate.
    ''' </summary>
    Sub New()
        Dim tmp As New TORDSUPDNFormatType
        tmp.Format = TCDORDSUPDNFormat.cXLSX
        tmp.Description = TCDORDSUPDNFormat.cXLSX
        TORDSUPDNFormatCollObs.Add(tmp)

        tmp = New TORDSUPDNFormatType
        tmp.Format = TCDORDSUPDNFormat.cTXT
        tmp.Description = TCDORDSUPDNFormat.cTXT
        TORDSUPDNFormatCollObs.Add(tmp)

        tmp = New TORDSUPDNFormatType
        tmp.Format = TCDORDSUPDNFormat.cXML
        tmp.Description = TCDORDSUPDNFormat.cXML
        TORDSUPDNFormatCollObs.Add(tmp)

        tmp = New TORDSUPDNFormatType
        tmp.Format = TCDORDSUPDNFormat.cCSV
        tmp.Description = TCDORDSUPDNFormat.cCSV
        TORDSUPDNFormatCollObs.Add(tmp)

    End Sub
End Class
Public Class TCDORDSUPDNFormat
    'Constantes de formatos para la interfaces de salidas para proveedores
    '-------------------------------------------------------

    Public Const cXLSX = "XLSX"
    Public Const cTXT = "TXT"
    Public Const cXML = "XML"
    Public Const cCSV = "CSV"
End Class
End Namespace
