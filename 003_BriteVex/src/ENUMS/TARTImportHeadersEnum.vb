' Codes 0 to 34 with no gaps, one per import column header; NOHEADER is 0, so an unset header
' value means no header.
Namespace ENUMS
    Public Enum TARTImportHeadersEnum As Short
        NOHEADER = 0
        ARTICLENR = 1
        ARTICLEDESCRIPTION1 = 2
        ARTICLEDESCRIPTION2 = 3
        ARTICLEDESCRIPTION3 = 4
        NETTOPRICE = 5
        BRUTOPRICE = 6
        DISCOUNTVALUE = 7
        ORDERQUANTITY = 8
        DISCOUNTGROUP = 9
        GROUPNAME = 10
        GROUPDESCRIPTION = 11
        ORDERNR = 12
        PICTURE = 13
        DOCUM1 = 14
        ''' <summary>
        ''' Language descriptions come in blocks of three in the order NL, EN, DE, FR, e.g.
        ''' DESCRIPTION1_EN = 18 is DESCRIPTION1_NL + 3.
        ''' </summary>
        DESCRIPTION1_NL = 15
        DESCRIPTION2_NL = 16
        DESCRIPTION3_NL = 17
        DESCRIPTION1_EN = 18
        DESCRIPTION2_EN = 19
        DESCRIPTION3_EN = 20
        DESCRIPTION1_DE = 21
        DESCRIPTION2_DE = 22
        DESCRIPTION3_DE = 23
        DESCRIPTION1_FR = 24
        DESCRIPTION2_FR = 25
        DESCRIPTION3_FR = 26
        ''' <summary>
        ''' Group descriptions keep the same NL, EN, DE, FR order, one each, at 27 to 30.
        ''' </summary>
        GROUPDESCRIPTION_NL = 27
        GROUPDESCRIPTION_EN = 28
        GROUPDESCRIPTION_DE = 29
        GROUPDESCRIPTION_FR = 30
        REPLACEMENT = 31
        ALTER = 32
        REPLACEMENTREVERSE = 33
        BARCODE = 34
    End Enum
End Namespace
