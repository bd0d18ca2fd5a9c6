' Holds the string keys for program parameters, a folder name and data-section names. Each
' parameter constant's value is its own name, so the identifier and the stored key are the same
' text.
Namespace CD

  Public Class TCDParam
    ' Parameter

    Public Const pREL_MAPQUESTKEY As String = "pREL_MAPQUESTKEY"
    Public Const pREL_DOCPATH As String = "pREL_DOCPATH"
    Public Const pREL_LICTMPLPATH As String = "pREL_LICTMPLPATH"
    Public Const pREL_MASTERADDRL As String = "pREL_MASTERADDRL"
    Public Const pREL_DISABLEMAP As String = "pREL_DISABLEMAP"
    Public Const pREL_VIESENDPOINT As String = "pREL_VIESENDPOINT"
    Public Const pREL_HIDESEARCH As String = "pREL_HIDESEARCH"

    ''' <summary>
    ''' These keys cover documents, email text, reports and the printer. The printer IP key is
    ''' spelled ADRESS, and because the value is the key text itself, that spelling must be kept
    ''' wherever the key is stored.
    ''' </summary>
    Public Const pREL_COMMDOCSPATH As String = "pREL_COMMDOCSPATH"
    Public Const pREL_EMAILBODYLIC As String = "pREL_EMAILBODYLIC"
    Public Const pREL_EMAILSUBJLIC As String = "pREL_EMAILSUBJLIC"
    Public Const pREL_REPORTPATH As String = "pREL_REPORTPATH"
    Public Const pREL_PRINTERNAME As String = "pREL_PRINTERNAME"
    Public Const pREL_PRINTERIPADRESS As String = "pREL_PRINTERIPADRESS"
    Public Const pREL_PRINTERMODE As String = "pREL_PRINTERMODE"
    Public Const pREL_PRINTERIPPORT As String = "pREL_PRINTERIPPORT"

    Public Const pREL_BATCHTPL As String = "pREL_BATCHTPL"
    Public Const pREL_BATCHIMG As String = "pREL_BATCHIMG"

    ' Folders
    Public Const cDirectorySignatures As String = "REL_SIGNATURE"

    ' Data section
    Public Const cREL_Export_Top As String = "REL_Export_Top"
    Public Const cRELHASIMPORTEXPORT As String = "RELHASIMPORTEXPORT"
  End Class

End Namespace
