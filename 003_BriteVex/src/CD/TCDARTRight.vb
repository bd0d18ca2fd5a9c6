' Collects the right codes for article and package actions as string constants, most of them equal
' to the constant name without its leading c.
Namespace CD

Public Class TCDARTRight

    ''' <summary>
    ''' cAdd, cEdit and cOpen are the exceptions: their values carry an ART prefix that their names
    ''' lack.
    ''' </summary>
    Public Const cAdd As String = "ARTAdd"        'Identifica il diritto di aggiungere una nuova voce 
    ''' <summary>
    ''' Articles have Add, Delete, Edit and Open rights, the same four forms as the Packq rights
    ''' below.
    ''' </summary>
    Public Const cARTArticAdd As String = "ARTArticAdd"
    Public Const cARTArticDelete As String = "ARTArticDelete"
    Public Const cARTArticEdit As String = "ARTArticEdit"
    Public Const cARTArticOpen As String = "ARTArticOpen"
    ''' <summary>
    ''' The category right has only an Open form, with an underscore before Open.
    ''' </summary>
    Public Const cARTCateg00_Open As String = "ARTCateg00_Open"
    Public Const cEdit As String = "ARTEdit"          'Identifica il diritto di Editing del nodo corrente 
    Public Const cOpen As String = "ARTOpen"          'Identifica il diritto di visualizzare del nodo corrente 
    Public Const cARTPackqAdd As String = "ARTPackqAdd"
    Public Const cARTPackqDelete As String = "ARTPackqDelete"
    Public Const cARTPackqEdit As String = "ARTPackqEdit"
    Public Const cARTPackqOpen As String = "ARTPackqOpen"
    'ART_RGT_PURPROPEN
    Public Const cART_RGT_PURPROPEN As String = "ART_RGT_PURPROPEN"
    'ART_RGT_PURPREDIT
    Public Const cART_RGT_PURPREDIT As String = "ART_RGT_PURPREDIT"
    'ART_RGT_ADDARTICLE
    Public Const cART_RGT_ADDARTICLE As String = "ART_RGT_ADDARTICLE"

    'ART_RGT_PURPRICEIMP
    Public Const cART_RGT_PURPRICEIMP As String = "ART_RGT_PURPRICEIMP"
    'ART_RGT_STOCKARTIMP
    Public Const cART_RGT_STOCKARTIMP As String = "ART_RGT_STOCKARTIMP"

    ''' <summary>
    ''' The four READ rights line up by suffix with the SAVE rights further down: TRANSL, SALES,
    ''' PURCHASE and NUMBERCH.
    ''' </summary>
    Public Const cART_RGT_READTRANSL As String = "ART_RGT_READTRANSL"
    Public Const cART_RGT_READSALES As String = "ART_RGT_READSALES"
    Public Const cART_RGT_READPURCHASE As String = "ART_RGT_READPURCHASE"
    Public Const cART_RGT_READNUMBERCH As String = "ART_RGT_READNUMBERCH"

    'ART_RGT_OPENPURPRINF
    Public Const cART_RGT_OPENPURPRINF As String = "ART_RGT_OPENPURPRINF"
    'ART_RGT_SAVEPURPRINF
    Public Const cART_RGT_SAVEPURPRINF As String = "ART_RGT_SAVEPURPRINF"
    'ART_RGT_SAVEPURCHASE
    Public Const cART_RGT_SAVEPURCHASE As String = "ART_RGT_SAVEPURCHASE"
    Public Const cART_RGT_SAVENUMBERCH As String = "ART_RGT_SAVENUMBERCH"
    Public Const cART_RGT_SAVESALES As String = "ART_RGT_SAVESALES"
    Public Const cART_RGT_SAVETRANSL As String = "ART_RGT_SAVETRANSL"
End Class

End Namespace
