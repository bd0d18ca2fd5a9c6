Namespace CD

''' <summary>
''' Folder names carry a two-digit prefix that orders them in a directory listing, with 04 not used.
''' Values are bare folder names without path separators.
''' </summary>
Public Class TCDRepositoryFolders
     
    Public Const cCreateSetPath As String = "01_CREATE_SETS"    'Path del Folder dove sono presenti le istruzioni per la generazione dei setss 
    Public Const cImportForTalendPath As String = "02_TALEND"
    Public Const cWiusePath As String = "03_WIUSE"              'Path del Folder dove sono presenti i file restituiti da WiUse
    Public Const cSetsPath As String = "05_SETS"                'Path del Folder dove sono presenti i file utilizzati per l'importazione in tabella (SQL SERVER)
    Public Const cEmptyTablesPath As String = "06_EMPTY_TABLES" 'Path del Folder dove sono presenti i vari SQL per lo svuotamento delle tabelle
    Public Const cWorkPath As String = "07_WORKING_FOLDER"      'Path del Folder all'interno del quale vengono replicati i files delle anagrafiche 
    Public Const cPublishPath As String = "08_PUBLISH"          'Path del Folder dove sono presenti i file da pubblicare
    Public Const cCentralPath As String = "09_CENTRAL_REPOSITORY"
    Public Const cConsumerPath As String = "10_CONSUMER"
    Public Const cClientRepositoryPath As String = "11_CLIENT_REPOSITORY"

End Class

End Namespace
