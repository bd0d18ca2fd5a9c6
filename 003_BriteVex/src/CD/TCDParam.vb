' Collects the string keys under which application parameters are stored and looked up, as Public
' Const values shared by callers. Each constant holds only a key name; no parameter value, path or
' credential is stored here. Names and values follow several conventions: pART_ names, c-prefixed
' dotted keys and ART_PAR_ keys. A value does not always echo its constant's name, so trace a
' parameter by its value rather than by its identifier.
Namespace CD
Public Class TCDParam
    Public Const pART_DEFAULTGROUPID As String = "pART_DEFAULTGROUPID"
    ''' <summary>
    ''' The value is pART_GLOBALSEARCHLIM, not pART_GLOBALLIMIT. It also differs from the keys of
    ''' cGlobalLimit and pART_SEARCHLIMIT, so these three constants read separate parameters.
    ''' </summary>
    Public Const pART_GLOBALLIMIT As String = "pART_GLOBALSEARCHLIM"
    Public Const pART_IMAGEPATH As String = "pART_IMAGEPATH"
    Public Const pART_VersionBackupDays As String = "REPOS.VRSNBACKUPDAYS"
    ''' <summary>
    ''' Same key as cRepositoryVersionBackupCount below, so both constants address one parameter;
    ''' changing only one of the values would split them.
    ''' </summary>
    Public Const pART_VersionBackupCount As String = "REPOS.VRSNBACKUPCNT"
    Public Const pART_RemanteUsername As String = "REMANTE.USERNAME"
    Public Const pART_RemantePassword As String = "REMANTE.PASSWORD"
    Public Const pART_RemanteEndpoint As String = "REMANTE.ENDPOINT"
    Public Const pART_LexmondClientId As String = "LEXMOND.CLIENTID"
    Public Const pART_LexmondClientSecret As String = "LEXMOND.CLIENTSECRET"
    Public Const pART_LOCALLIMIT As String = "pART_LOCALSEARCHLIM"
    Public Const pART_REPOSPATH As String = "pART_REPOSPATH"
    Public Const pART_REPOSPATHPURCH As String = "pART_REPOSPATHPURCH"
    ''' <summary>
    ''' The value ends in REPLA, without the READ that the constant name carries.
    ''' </summary>
    Public Const pART_REPOSPATHREPLAREAD As String = "pART_REPOSPATHREPLA"
    Public Const pART_REPOSPATHSALES As String = "pART_REPOSPATHSALES"
    Public Const pART_REPOSPATHTRANS As String = "pART_REPOSPATHTRANS"
    Public Const pART_SEARCHLIMIT As String = "ART_PAR_SEARCHLIMIT"
    Public Const pART_PURCHMAXDATE As String = "PURCH.MAXDELIVERDATE"
    Public Const pART_DESCRIPTION1 As String = "ART_PAR_DESCRIPTION1"
    Public Const pART_DESCRIPTION2 As String = "ART_PAR_DESCRIPTION2"
    Public Const pART_DESCRIPTION3 As String = "ART_PAR_DESCRIPTION3"
    Public Const pART_REPOSSERVERPATH As String = "REPOS.SERVERPATH"
    ''' <summary>
    ''' Same key as cRepositoryCentralArticlePath below, so the two constants are interchangeable.
    ''' </summary>
    Public Const pART_REPOSCENTRALPATH As String = "REPOS.CENTRALPATH"
    Public Const pART_REPOSCLIENTPATH As String = "REPOS.CLIENTPATH"
    Public Const pART_REPOSRELEASELIMIT As String = "REPOS.RELEASELIMIT"
    Public Const pART_REPOSLANGUAGES As String = "REPOS.LANGUAGES"
    Public Const pART_REPOSWORKPATH As String = "REPOS.WORKPATH"
    Public Const pART_ReposETLPath As String = "REPOS.ETLPATH"
    Public Const pART_NoPrefixBrand As String = "NOPREFIXBRAND"
    Public Const cRepositoryCentralArticlePath As String = "REPOS.CENTRALPATH"
    Public Const cRepositoryConsumerPath As String = "REPOS.CONSUMERPATH"
    Public Const cRepositoryEmptyFilesPath As String = "REPOS.EMPTYFILESPATH"
    Public Const cRepositoryPublishArticlePath As String = "REPOS.PUBLISHPATH"
    Public Const cRepositoryETLLogging As String = "REPOS.ETLLOGGING"
    Public Const cRepositoryETLTranslation As String = "REPOS.ETLTRANSLATION"
    Public Const cRepositoryETLPurch As String = "REPOS.ETLPURCH"
    Public Const cRepositoryETLProperties As String = "REPOS.ETLPROPERTIES"
    Public Const cRepositoryETLSales As String = "REPOS.ETLSALES"
    Public Const cRepositoryVersionBackupCount As String = "REPOS.VRSNBACKUPCNT"
    Public Const cRepositoryPriceListPath As String = "REPOS.PRICELISTPATH"
    Public Const cReposSectionGuid As String = "REPOS.SECTIONGUID"
    Public Const cImportEuconTempPath As String = "IMPORT.EUCON.TEMP"
    Public Const cEuconFtpPath As String = "EUCONFTPPATH"
    Public Const cEuconFtpUsername As String = "EUCONFTPUSERNAME"
    Public Const cEuconFtpPassword As String = "EUCONFTPPASSWORD"
    Public Const cBrandsPathLocalDB As String = "BRAND.PATH.LOCALDB"
    Public Const cDocumentsPathLocal As String = "DOCUM.PATH.LOCAL"
    Public Const cDocumentsPathRemote As String = "DOCUM.PATH.REMOTE"
    Public Const cMMTServiceEndPoint As String = "MMTSERVICE.ENDPOINT"
    Public Const cTankCleaningTimeOut As String = "TCL00.TIMER.TIMEOUT"

    ''' <summary>
    ''' From here the names mostly use the c prefix, and the values mix dotted upper-case keys with
    ''' plain and mixed-case names.
    ''' </summary>
    Public Const cRootGroup As String = "ROOTGROUP"
    Public Const cRootGroupID As String = "ROOTGROUPID"
    Public Const cGlobalLimit As String = "SEARCH.GLOBAL.LIMIT"
    Public Const cLocalLimit As String = "SEARCH.LOCAL.LIMIT"
    ''' <summary>
    ''' DisplayProperties and the VM keys below are mixed case; keep their spelling and casing
    ''' exactly when matching them against stored keys.
    ''' </summary>
    Public Const cDisplayProperties As String = "DisplayProperties"
    Public Const cDefaultLanguage As String = "ART_PAR_DEFAULTLAN"
    Public Const cARTHASIMPORTEXPORT As String = "ARTHASIMPORTEXPORT"
    Public Const cARTRELEASELIMIT As String = "ART_RELEASE_LIMIT"
    Public Const cVMConnection As String = "VMConnection"
    Public Const cVMUSer As String = "VMUSer"
    Public Const cVMPassword As String = "VMPassword"
    Public Const cVMEXELocation As String = "VMEXELocation"
    Public Const cRepositoryDataPath As String = "BRAND.DATAPATH.REPOS"
    Public Const cRepositoryImportPath As String = "BRAND.IMPPATH.REPOS"
    Public Const cBrandsPathDownload As String = "BRAND.PATH.DOWNLOAD"
    Public Const cBrandsPathRemote As String = "BRAND.PATH.REMOTE"
    Public Const cDeltaRemoveTime As String = "DELTA.REMOVETIME"
    Public Const cBriljantPath As String = "ARTPATHBRI"
    Public Const cART_PAR_APIINFORMEX As String = "ART_PAR_APIINFORMEX"
    Public Const cART_PAR_PTLGroupId As String = "ART_PAR_PTLGROUPID"
    Public Const cART_PAR_CleaningProgramPath As String = "ART_PAR_CLPRGMPATH"

    ''' <summary>
    ''' This is the only constant without a p or c prefix, and its value also drops the ART_PAR_
    ''' part of its name.
    ''' </summary>
    Public Const ART_PAR_LOCGLBARCSEARCH As String = "LOCGLBARCSEARCH"
End Class
End Namespace
