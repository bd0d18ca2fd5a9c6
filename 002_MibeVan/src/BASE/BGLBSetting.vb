' Holds one process-wide set of settings read from a line-based ini file, and offers helpers that
' read, change, append to or overwrite that file. Each setting sits in a shared backing field.
' Most getters call GetSettings lazily; it finds the file (given path, then BaseDirectory, then
' BaseDirectory\bin), scans each line of the form [GLB.NAME]value and pushes the values through
' the property setters. String getters reload while their field is still empty, and Boolean
' getters reload only until Loaded is set, while path getters run their value through Parse to
' expand [@...] placeholders from other settings. GetSetting, SetSetting and AddSetting work
' directly on [DOMAIN.SETTING] lines on disk and never touch the cached fields.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Imports MibeVan.EXT
Imports WellaVan.BASE
Imports WellaVan

Namespace BASE
''' <summary>
''' All members shown are Shared, so every caller in the process reads and writes the same single
''' set of settings.
''' </summary>
Public Class BGLBSetting : Inherits MibeVan.CORE.GLBCore

#Region " Properties: iniFile reflections"

  ''' <summary>
  ''' Backing fields for the properties below, and their defaults matter. LogError and LogException
  ''' start True, DomainShortCode starts "GLB", RuntimeMode starts "CURRENT" and StartupMenu starts
  ''' "Menus.xml". Because those last two start non-empty, their getters only trigger a load after
  ''' someone sets them to empty. The ini file name is relative, so GetSettings has to resolve it.
  ''' </summary>
  Private Shared pvAuxiliaryDatapath As String = String.Empty, _
                 pvCompanyDatapath As String = String.Empty, _
                 pvCorporateCustomerUidResolveAssembly As String = String.Empty, _
                 pvCorporateDatapath As String = String.Empty, _
                 pvCustomerUid As String = String.Empty, _
                 pvDomainShortCode As String = "GLB", _
                 pvEnvironmentShortCode As String = String.Empty, _
                 pvDevelopmentPath As String = String.Empty, _
                 pvInstallPath As String = String.Empty, _
                 pvRuntimeMode As String = "CURRENT", _
                 pvStartupMenu As String = "Menus.xml", _
                 pvMenuElementsPath As String = String.Empty, _
                 pvStartupMenuCompany As String = "Menus.xml", _
                 pvIniPath As String = "FenmeVio.ini", _
                 pvLanguageCd As String = String.Empty, _
                 pvLogError As Boolean = True, _
                 pvLogException As Boolean = True, _
                 pvIsAttachEnabled As Boolean, _
                 pvIsThriftEnabled As Boolean, _
                 pvIsTestEnvironment As Boolean, _
                 pvIsVerbose As Boolean, _
                 pvLoaded As Boolean, _
                 pvLogDebug As Boolean, _
                 pvLogInformation As Boolean, _
                 pvLogMessag As Boolean, _
                 pvLogStatistic As Boolean, _
                 pvLogTrace As Boolean, _
                 pvLogTranslation As Boolean, _
                 pvLogUndefined As Boolean, _
                 pvLogWarning As Boolean, _
                 pvMode As String = String.Empty, _
                 pvOverrideDatapath As String = String.Empty, _
                 pvDisableOverrideDatapath As Boolean, _
                 pvRepositoryDatapath As String = String.Empty

  '''<summary>
  ''' Property: Auxiliary Datapath
  '''</summary>
  Public Shared Property AuxiliaryDatapath() As String
    Get
      Dim response As String = String.Empty

      ' An empty field means no load has filled it yet, so GetSettings is called. It fills the
      ' field through the setter, and its own return string is replaced by the field value on the
      ' next line. If the key is missing from the file the field stays empty, so every later read
      ' scans the file again.
      If pvAuxiliaryDatapath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvAuxiliaryDatapath
      Else
        response = pvAuxiliaryDatapath
      End If

      ' Parse runs on every read while the field keeps the raw text. For example,
      ' "[@INSTALL.PATH]\Data" with InstallPath "c:\app" is returned as "C:\APP\Data".
      Return Parse(response)
    End Get
    Set
      pvAuxiliaryDatapath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: CompanyDatapath
  '''</summary>
  Public Shared Property CompanyDatapath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern as AuxiliaryDatapath: load only while the field is empty, then read the
      ' value the loader stored through the setter.
      If pvCompanyDatapath = String.Empty Then
        GetSettings(IniPath, DomainShortCode)
        response = pvCompanyDatapath
      Else
        response = pvCompanyDatapath
      End If

      Return Parse(response)
    End Get
    Set
      pvCompanyDatapath = Value
    End Set
  End Property

  '''<summary>
  ''' Property:CorporateDatapath.
  '''</summary>
  Public Shared Property CorporateDatapath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern; DataPath returns this value when Mode is CORPORATE.
      If pvCorporateDatapath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvCorporateDatapath
      Else
        response = pvCorporateDatapath
      End If

      Return Parse(response)
    End Get
    Set
      pvCorporateDatapath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Corporate Customer UID resolve from Assembly
  '''</summary>
  Public Shared Property CorporateCustomerUidResolveAssembly() As String
    Get
      ' Loaded is set after one GetSettings attempt even when no file was found, so an absent key
      ' yields the empty default here without another scan.
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)       'only load if not yet loaded
      Return pvCorporateCustomerUidResolveAssembly
    End Get
    Set
      pvCorporateCustomerUidResolveAssembly = Value
    End Set
  End Property

  '''<summary>
  ''' Property: CustomerUid.
  '''</summary>
  Public Shared Property CustomerUid() As String
    Get
      Dim response As String = String.Empty

      ' Returned as stored, without Parse, so any [@...] token in this value stays literal.
      If pvCustomerUid = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvCustomerUid
      Else
        response = pvCustomerUid
      End If

      Return response
    End Get
    Set
      pvCustomerUid = Value
    End Set
  End Property

  '''<summary>
  ''' Property: DataPath (depends on Mode)
  '''</summary>
  Public Shared ReadOnly Property DataPath() As String
    Get
      Dim response As String

      ' Mode is already upper-cased by its getter, and reading it may itself trigger GetSettings.
      ' Only the exact text "CORPORATE" picks CorporateDatapath; any other value, empty included,
      ' falls back to CompanyDatapath. OverrideDatapath is not consulted here.
      Select Case Mode.ToUpper()
        Case "CORPORATE" : response = CorporateDatapath
        Case Else : response = CompanyDatapath
      End Select

      Return response
    End Get
  End Property

  '''<summary>
  ''' Property: DomainShortCode
  '''</summary>
  Public Shared Property DomainShortCode() As String
    Get
      ' Never read from the file's keys. GetSettings sets it to the upper-cased domain argument
      ' once it finds a file, and every lazy load passes it back in.
      Return pvDomainShortCode
    End Get
    Set(ByVal value As String)
      pvDomainShortCode = value
    End Set
  End Property

  '''<summary>
  ''' Property: Environment shortcode
  '''</summary>
  Public Shared Property EnvironmentShortCode() As String
    Get
      Dim response As String = String.Empty

      ' Returned without Parse. Parse reads this value to expand [@ENVIRONMENT.SHORTCODE], so
      ' parsing it here would call back into itself whenever the value contains that token.
      If pvEnvironmentShortCode = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvEnvironmentShortCode
      Else
        response = pvEnvironmentShortCode
      End If

      Return response
    End Get
    Set
      pvEnvironmentShortCode = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Development Path
  '''</summary>
  Public Shared Property DevelopmentPath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern; Parse inserts this value, upper-cased, for [@DEVELOPMENT.PATH].
      If pvDevelopmentPath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvDevelopmentPath
      Else
        response = pvDevelopmentPath
      End If

      Return response
    End Get
    Set
      pvDevelopmentPath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Installation Path
  '''</summary>
  Public Shared Property InstallPath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern; Parse inserts this value, upper-cased, for [@INSTALL.PATH].
      If pvInstallPath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvInstallPath
      Else
        response = pvInstallPath
      End If

      Return response
    End Get
    Set
      pvInstallPath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: RuntimeMode
  '''</summary>
  Public Shared Property RuntimeMode() As String
    Get
      Dim response As String = String.Empty

      ' The field starts as "CURRENT", so this load branch only runs after a caller has set the
      ' property to empty.
      If pvRuntimeMode = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvRuntimeMode
      Else
        response = pvRuntimeMode
      End If

      Return response
    End Get
    Set
      pvRuntimeMode = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Startupmenu.
  '''</summary>
  Public Shared Property StartupMenu() As String
    Get
      Dim response As String = String.Empty

      ' Starts as "Menus.xml", so, as with RuntimeMode, the file is consulted here only after the
      ' value has been cleared.
      If pvStartupMenu = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvStartupMenu
      Else
        response = pvStartupMenu
      End If

      Return response
    End Get
    Set
      pvStartupMenu = Value
    End Set
  End Property

  ''' <summary>
  '''  MenuElementsPath.
  ''' </summary>
  Public Shared Property MenuElementsPath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern, returned without Parse, so placeholders in the menu elements path are
      ' not expanded.
      If pvMenuElementsPath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvMenuElementsPath
      Else
        response = pvMenuElementsPath
      End If

      Return response
    End Get
    Set
      pvMenuElementsPath = Value
    End Set
  End Property

  '''<summary>
  ''' property: iniPath.
  '''</summary>
  Public Shared Property IniPath() As String
    Get
      ' GetSettings overwrites this with the path argument it was given (not the resolved full
      ' path) once a file is found, so later lazy loads repeat the same three-place lookup.
      Return pvIniPath
    End Get
    Set
      pvIniPath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: GLB Settings Is Attach Enabled 
  '''</summary>
  Public Shared Property IsAttachEnabled() As Boolean
    Get
      ' A Boolean field cannot mark "not loaded", so these flag getters rely on Loaded instead.
      ' Setting a flag in code does not set Loaded, so the first read still runs GetSettings, and
      ' a value in the file then replaces the one set in code.
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvIsAttachEnabled
    End Get
    Set
      pvIsAttachEnabled = Value
    End Set
  End Property

  '''<summary>
  ''' Property: GLB Settings Is Thrift Enabled 
  '''</summary>
  Public Shared Property IsThriftEnabled() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)     'only load if not yet loaded
      Return pvIsThriftEnabled
    End Get
    Set
      pvIsThriftEnabled = Value
    End Set
  End Property

  '''<summary>
  ''' Property: GLB Settings Is Test Environment 
  '''</summary>
  Public Shared Property IsTestEnvironment() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvIsTestEnvironment
    End Get
    Set
      pvIsTestEnvironment = Value
    End Set
  End Property

  '''<summary>
  '''  Verbose setting: True, FALSE
  '''</summary>
  Public Shared Property IsVerbose() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)     'only load if not yet loaded
      Return pvIsVerbose
    End Get
    Set
      pvIsVerbose = Value
    End Set
  End Property

  '''<summary>
  ''' Property: LanguageCd
  '''</summary>
  Public Shared Property LanguageCd() As String
    Get
      Dim response As String = String.Empty

      ' After the load, an empty value becomes "EN" and is stored. The getter therefore never
      ' returns empty and does not scan again unless the property is set to empty later.
      If pvLanguageCd = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)

        If pvLanguageCd = String.Empty Then pvLanguageCd = "EN"

        response = pvLanguageCd
      Else
        response = pvLanguageCd
      End If

      Return response
    End Get
    Set
      pvLanguageCd = Value
    End Set
  End Property

  '''<summary>
  ''' Property: loaded.
  '''</summary>
  Public Shared Property Loaded() As Boolean
    Get
      ' GetSettings sets this True after every attempt that does not throw, whether or not a file
      ' was found. Setting it False makes the flag getters and Parse load again on their next
      ' read.
      Return pvLoaded
    End Get
    Set
      pvLoaded = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Debug
  '''</summary>
  Public Shared Property LogDebug() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogDebug
    End Get
    Set
      pvLogDebug = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Error
  '''</summary>
  Public Shared Property LogError() As Boolean
    Get
      ' Defaults to True, so error logging stays on when no file is found or the file lacks this
      ' key.
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)     'only load if not yet loaded
      Return pvLogError
    End Get
    Set
      pvLogError = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Exception
  '''</summary>
  Public Shared Property LogException() As Boolean
    Get
      ' Defaults to True like LogError; only an explicit False in the file or in code turns it
      ' off.
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogException
    End Get
    Set
      pvLogException = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Information
  '''</summary>
  Public Shared Property LogInformation() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogInformation
    End Get
    Set
      pvLogInformation = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Messag
  '''</summary>
  Public Shared Property LogMessag() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogMessag
    End Get
    Set
      pvLogMessag = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Statistic
  '''</summary>
  Public Shared Property LogStatistic() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogStatistic
    End Get
    Set
      pvLogStatistic = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Trace
  '''</summary>
  Public Shared Property LogTrace() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)        'only load if not yet loaded
      Return pvLogTrace
    End Get
    Set
      pvLogTrace = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Translation
  '''</summary>
  Public Shared Property LogTranslation() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)        'only load if not yet loaded
      Return pvLogTranslation
    End Get
    Set
      pvLogTranslation = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Undefined
  '''</summary>
  Public Shared Property LogUndefined() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)    'only load if not yet loaded
      Return pvLogUndefined
    End Get
    Set
      pvLogUndefined = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Logging Warning
  '''</summary>
  Public Shared Property LogWarning() As Boolean
    Get
      If Not Loaded Then GetSettings(IniPath, DomainShortCode)      'only load if not yet loaded
      Return pvLogWarning
    End Get
    Set
      pvLogWarning = Value
    End Set
  End Property

  '''<summary>
  ''' Property: Mode: CORPORATE, COMPANY
  '''</summary>
  Public Shared Property Mode() As String
    Get
      Dim response As String = String.Empty

      ' The field keeps the text as set, and every read returns it upper-cased. File values are
      ' not trimmed, so the text after ']' must be exactly CORPORATE (in any case) for DataPath to
      ' choose the corporate path.
      If pvMode = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvMode.ToUpper()
      Else
        response = pvMode.ToUpper()
      End If

      Return response
    End Get
    Set
      pvMode = Value
    End Set
  End Property

  ''' <summary>
  '''  Property: Override Datapath.
  ''' </summary>
  Public Shared Property OverrideDatapath() As String
    Get
      Dim response As String = String.Empty
      ' When DisableOverrideDatapath is True, empty is returned but the stored value is kept, so
      ' clearing the flag shows it again. This getter never triggers a load, so it stays empty
      ' until GetSettings has run or a caller sets it.
      If Not DisableOverrideDatapath Then response = pvOverrideDatapath
      Return response
    End Get
    Set
      pvOverrideDatapath = Value
    End Set
  End Property

  ''' <summary>
  '''  Property: Disable Override Datapath (at Runtime Initialization)
  ''' </summary>
  Public Shared Property DisableOverrideDatapath() As Boolean
    Get
      ' Not read from the file; only code changes it, and it only affects what the
      ' OverrideDatapath getter returns.
      Return pvDisableOverrideDatapath
    End Get
    Set
      pvDisableOverrideDatapath = Value
    End Set
  End Property

  '''<summary>
  ''' Property: RepositoryDatapath.
  '''</summary>
  Public Shared Property RepositoryDatapath() As String
    Get
      Dim response As String = String.Empty

      ' Same lazy pattern as the other datapaths, with Parse applied on the way out.
      If pvRepositoryDatapath = String.Empty Then
        response = GetSettings(IniPath, DomainShortCode)
        response = pvRepositoryDatapath
      Else
        response = pvRepositoryDatapath
      End If

      Return Parse(response)
    End Get
    Set
      pvRepositoryDatapath = Value
    End Set
  End Property

#End Region

#Region " Method: Settings"

  '''<summary>
  ''' FUNCTION to retrieve the GLBsettings.ini
  '''</summary>
  Public Shared Function GetSettings(ByVal pIniPath As String, ByVal pDomainShortCode As String) As String
    ' position records the last step reached. err and tokenBase are set only in the catch and are
    ' dropped at return. response is never reassigned, so results reach callers through the
    ' properties, not through the return value.
    Dim err As Short = 0, _
        position As String = "?.?", _
        response As String = String.Empty

    Dim tokenBase As WellaVan.GLBExceptionBase = Nothing
    Dim sr As System.IO.StreamReader = Nothing

    Try
      Dim targetPath As String = pIniPath, _
          line As String, _
          values() As String

      position = "1.0"
      If System.IO.File.Exists(pIniPath) Then           'check is path supplied, if so change targetpath to this value.
        position = "1.1"
        targetPath = pIniPath
      Else
        position = "1.2"
        ' A relative pIniPath is first checked against the working directory, then against
        ' BaseDirectory, then against BaseDirectory plus "bin".
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then
          position = "1.3"
          targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
        End If
      End If

      position = "2.0"
      ' If none of the three candidates exists, the loop is skipped and no property changes.
      If System.IO.File.Exists(targetPath) Then
        sr = New System.IO.StreamReader(targetPath)

        line = sr.ReadLine()                        'read next line
        IniPath = pIniPath                          'keep for later usage
        ' Stored upper-cased, yet the keys matched below always use the fixed [GLB. prefix, not
        ' this domain.
        DomainShortCode = pDomainShortCode.ToUpper()

        position = "2.1"
        While line IsNot Nothing               'during end of file (line = nothing)
          position = "2.2"
          values = Split(line, "]", 2)               'split the line by whole string "]" 
          ' Split with a limit of 2 keeps any later ']' inside the value: "[GLB.CUSTOMERUID]a]b"
          ' gives values(1) = "a]b". A line without ']' gives one element, but it never reaches
          ' values(1) because every key case below requires a ']'.
          If line <> String.Empty Then
            ' Select Case True takes the first prefix that matches the upper-cased line, so keys
            ' match in any case. Values keep their original case, except Mode, and string values
            ' are not trimmed. Each assignment goes through a setter, so when a key appears twice
            ' the later line wins.
            Select Case True
              Case line.ToUpper.StartsWith("[GLB.MODE]") : position = "2.3" : Mode = values(1).ToString.ToUpper()
              Case line.ToUpper.StartsWith("[GLB.LANGUAGECD]") : position = "2.4" : LanguageCd = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.COMPANYDATAPATH]") : position = "2.5" : CompanyDatapath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.OVERRIDEDATAPATH]") : position = "2.5" : OverrideDatapath = values(1).ToString
              Case line.ToUpper.StartsWith("[GLB.CORPORATEDATAPATH]") : position = "2.6" : CorporateDatapath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.AUXILIARYDATAPATH]") : position = "2.7" : AuxiliaryDatapath = values(1).ToString()
              ' Both spellings of the auxiliary key fill the same property; whichever comes later
              ' in the file wins.
              Case line.ToUpper.StartsWith("[GLB.AUXILLARYDATAPATH]") : position = "2.26" : AuxiliaryDatapath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.CUSTOMERUID]") : position = "2.8" : CustomerUid = values(1).ToString()
              ' CBool on text accepts True/False in any case and numeric text, where nonzero is
              ' True. Any other text throws InvalidCastException, which ends the scan in the
              ' catch: later lines go unread and Loaded stays False, so the next lazy read tries
              ' again.
              Case line.ToUpper.StartsWith("[GLB.LOGUNDEFINED]") : position = "2.9" : LogUndefined = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGEXCEPTION]") : position = "2.10" : LogException = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGWARNING]") : position = "2.11" : LogWarning = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGINFORMATION]") : position = "2.12" : LogInformation = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGMESSAG]") : position = "2.13" : LogMessag = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGTRACE]") : position = "2.14" : LogTrace = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGDEBUG]") : position = "2.15" : LogDebug = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGSTATISTIC]") : position = "2.16" : LogStatistic = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGTRANSLATION]") : position = "2.17" : LogTranslation = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.LOGERROR]") : position = "2.18" : LogError = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.ISTESTENVIRONMENT]") : position = "2.19" : IsTestEnvironment = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.ISATTACHENABLED]") : position = "2.20" : IsAttachEnabled = CBool(values(1).Trim().ToString())
              Case line.ToUpper.StartsWith("[GLB.CORPORATECUSTOMERUIDRESOLVEASSEMBLY]") : position = "2.21" : CorporateCustomerUidResolveAssembly = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.REPOSITORYDATAPATH]") : position = "2.22" : RepositoryDatapath = values(1).ToString
              Case line.ToUpper.StartsWith("[GLB.ISVERBOSE]") : position = "2.23" : IsVerbose = CBool(values(1).ToString())
              Case line.ToUpper.StartsWith("[GLB.ENVIRONMENTSHORTCODE]") : position = "2.24" : EnvironmentShortCode = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.DEVELOPMENTPATH]") : position = "2.25" : DevelopmentPath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.INSTALLPATH]") : position = "2.26" : InstallPath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.RUNTIMEMODE]") : position = "2.26" : RuntimeMode = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.STARTUPMENU]") : position = "2.27" : StartupMenu = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.MENUELEMENTSPATH]") : position = "2.28" : MenuElementsPath = values(1).ToString()
              Case line.ToUpper.StartsWith("[GLB.ISTHRIFTENABLED]") : position = "2.29" : IsThriftEnabled = CBool(values(1).Trim().ToString())
              ' Lines starting with "[-" or "#" are comments. Unmatched lines, including keys for
              ' other domains, fall into Case Else and are ignored.
              Case line.ToUpper.StartsWith("[-")
                'ignore this one. It is a commented line.
              Case line.ToUpper.StartsWith("#")
                'ignore this one. It is a commented line.
              Case Else
            End Select
          End If
          line = sr.ReadLine()
        End While
        sr.Close()
      End If

      ' Reached even when no file was found, so a missing file still counts as loaded for the flag
      ' getters and Parse.
      Loaded = True

    Catch ex As Exception
      ' Logged with type Information and id 1006 under the "FenmeVio" source. The caller sees no
      ' failure beyond the unchanged properties.
      EventLog.WriteEntry("FenmeVio", "Exception occurred: " & ex.Message, EventLogEntryType.Information, 1006)

      tokenBase = New WellaVan.GLBExceptionBase(ex)
      err = -1
    Finally
      If sr IsNot Nothing Then sr.Close()
    End Try

    Return response
  End Function

  '''<summary>
  ''' Parsing ini file like described in GLB00 documentation.
  '''</summary>
  Public Shared Function Parse(ByVal pToParse As String) As String
    ' Loads first if needed, because the replacements read EnvironmentShortCode, DevelopmentPath
    ' and InstallPath. The tokens are replaced in a fixed order, so a substituted value that holds
    ' a later token is expanded as well. Example: with DevelopmentPath "[@INSTALL.PATH]\dev" and
    ' InstallPath "c:\app", "[@DEVELOPMENT.PATH]\src" first becomes "[@INSTALL.PATH]\DEV\src" and
    ' then "C:\APP\DEV\src". A Nothing argument fails at the first Contains.
    If Not Loaded Then GetSettings(IniPath, DomainShortCode)     'only load if not yet loaded

    Dim ret As String = pToParse

    ' Contains and Replace compare ordinally, so only the exact upper-case token spelling is
    ' expanded; "[@install.path]" is left as it is.
    If ret.Contains("[@ENVIRONMENT.USERNAME]") Then
      ret = ret.Replace("[@ENVIRONMENT.USERNAME]", Environment.UserName.ToUpper())
    End If

    If ret.Contains("[@ENVIRONMENT.SHORTCODE]") Then
      ret = ret.Replace("[@ENVIRONMENT.SHORTCODE]", EnvironmentShortCode.ToUpper())
    End If

    If ret.Contains("[@DEVELOPMENT.PATH]") Then
      ret = ret.Replace("[@DEVELOPMENT.PATH]", DevelopmentPath.ToUpper())
    End If

    If ret.Contains("[@INSTALL.PATH]") Then
      ret = ret.Replace("[@INSTALL.PATH]", InstallPath.ToUpper())
    End If

    If ret.Contains("[@APPLICATION.PATH]") Then
      ' The application directory is inserted as it is, not upper-cased like the values above.
      ret = ret.Replace("[@APPLICATION.PATH]", My.Application.Info.DirectoryPath)
    End If

    Return ret
  End Function

  Public Shared Function ParseVariable(ByVal pToParse As String, ByVal pVariable As String, ByVal pValue As String) As String
    Dim ret As String = pToParse

    If ret.Contains(String.Format("{0}", pVariable)) Then
      ret = ret.Replace(String.Format("{0}", pVariable), pValue)
    End If

    Return ret
  End Function

  '''<summary>
  ''' Check is file exist.
  '''</summary>
  Public Shared Function SettingsFileExists(ByVal pIniPath As String) As Boolean
    ' Uses the same three-place lookup as GetSettings and returns True if any candidate exists. A
    ' Nothing path makes File.Exists return False and Path.Combine throw, so that case ends in the
    ' catch and returns False.
    Dim response As Boolean = False,
        targetPath As String = pIniPath,
        ex As GLBExceptionBase = Nothing,
        position As String = "?.?"

    Try
      position = "1.0"
      If System.IO.File.Exists(pIniPath) Then           'check is path supplied, if so change targetpath to this value.
        position = "1.1"
        targetPath = pIniPath
      Else
        position = "1.2"
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then
          targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
        End If
      End If

      position = "2.0"
      If System.IO.File.Exists(targetPath) Then response = True

    Catch e As Exception
      ' Each catch in this class fills the shared TGLBLog record after Clear, putting the reached
      ' position in fldPosition and the arguments in fldInfo, and then calls BGLBLogExt.Log.
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
    End Try

    Return response
  End Function

  '''<summary>
  ''' Save a new Settings ini file to disk
  '''</summary>
  Public Shared Function OverwriteEntireIniFile(ByVal pIniPath As String, ByVal pSettings() As String) As Short
    ' Replaces the whole file content with pSettings, one element per line, but only if the file
    ' already exists in one of the three places. Otherwise it creates nothing and returns -1;
    ' success returns 0.
    Dim response As Short = 0, ex As GLBExceptionBase = Nothing, _
        targetPath As String = pIniPath, position As String = "?.?"

    Try
      If System.IO.File.Exists(pIniPath) Then           'check is path supplied, if so change targetpath to this value.
        targetPath = pIniPath
      Else
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
      End If

      If System.IO.File.Exists(targetPath) Then
        System.IO.File.WriteAllLines(targetPath, pSettings)
      Else
        response = -1
      End If

    Catch e As Exception
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      ' Calling ToString on the array gives its type name, such as System.String[], not its lines.
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath & _
                      "|pSettings=" & pSettings.ToString
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
      response = -1
    End Try

    Return response
  End Function

  '''<summary>
  ''' Sets a setting value in the iniFile (settings by Domain and Setting by ShortCode)
  '''</summary>
  Public Shared Function SetSetting(ByVal pIniPath As String, ByVal pDomainShortCode As String, ByVal pSetting As String, ByVal pSettingValue As String) As Short
    ' Returns 0 when the file was rewritten and -1 when it is missing or an error occurs. No line
    ' is added when the key is absent, yet the file is still written back in full.
    Dim response As Short = 0, _
        ex As GLBExceptionBase = Nothing, _
        values() As String, _
        targetPath As String = pIniPath, _
        iniLines() As String = New String() {}, _
        position As String = "?.?"
    Dim i As Int32

    Try
      If System.IO.File.Exists(pIniPath) Then                              'check is path supplied, if so change targetpath to this value.
        targetPath = pIniPath
      Else
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
      End If

      If System.IO.File.Exists(targetPath) Then
        iniLines = System.IO.File.ReadAllLines(targetPath)               'read all lines into an array

        pDomainShortCode = pDomainShortCode.ToUpper()
        pSetting = pSetting.ToUpper()

        For i = 0 To iniLines.Count - 1
          Dim line As String = iniLines(i)                                'read next line

          If line.ToUpper().StartsWith("[-") Or line.ToUpper.StartsWith("#") Then          'ignore this one. It is a commented line.                         
          Else
            ' The ']' in the prefix stops partial keys from matching, so setting LOG does not
            ' match [GLB.LOGDEBUG]. Example: domain "glb", setting "mode", value "X" turns
            ' "[GLB.MODE]company" into "[GLB.MODE]X"; values(0) keeps the key as it was written.
            ' Every matching line is changed, not only the first.
            If line.ToUpper().StartsWith("[" & pDomainShortCode & "." & pSetting & "]") Then
              values = Split(line, "]", 2)               'split the line by whole string "]" 
              values(1) = pSettingValue
              line = values(0) & "]" & values(1)

              iniLines(i) = line
            End If
          End If
        Next

        ' File.WriteAllLines writes UTF-8 and ends every line, the last one included, with a
        ' newline.
        System.IO.File.WriteAllLines(targetPath, iniLines)
      Else
        response = -1
      End If

    Catch e As Exception
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath & _
                      "|pDomainShortCode=" & pDomainShortCode
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
      response = -1
    End Try

    Return response
  End Function

  '''<summary>
  ''' Reads the iniFile (settings by Domain and Setting by ShortCode)
  '''</summary>
  Public Shared Function GetSetting(ByVal pIniPath As String, ByVal pDomainShortCode As String, ByVal pSetting As String) As String
    ' Returns the text after the first ']' of the first non-comment line that starts with
    ' [DOMAIN.SETTING], matched in any case. Returns empty when the file or key is missing or an
    ' error occurs. The cached properties are left untouched, and any domain can be read, not only
    ' GLB.
    Dim err As Short = 0,
        response As String = String.Empty, _
        ex As GLBExceptionBase = Nothing, _
        position As String = "?.?"

    Dim targetPath As String = pIniPath, _
        sr As System.IO.StreamReader, _
        line As String, _
        values() As String

    Try

      If System.IO.File.Exists(pIniPath) Then    'check is path supplied, if so change targetpath to this value.
        targetPath = pIniPath
      Else
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
      End If

      If System.IO.File.Exists(targetPath) Then
        sr = New System.IO.StreamReader(targetPath)

        line = sr.ReadLine()

        pDomainShortCode = pDomainShortCode.ToUpper()
        pSetting = pSetting.ToUpper()
        While line IsNot Nothing               'for each line check if it possibly contains relevant information
          If line.ToUpper().StartsWith("[-") Or line.ToUpper.StartsWith("#") Then          'ignore this one. It is a commented line.                         
          Else
            ' Example: GetSetting(path, "glb", "LanguageCd") on the line "[GLB.LANGUAGECD]NL"
            ' returns "NL", untrimmed.
            If line.ToUpper().StartsWith("[" & pDomainShortCode & "." & pSetting & "]") Then
              values = Split(line, "]", 2)               'split the line by whole string "]" 
              response = values(1).ToString()
              ' Stopping at the first match means a later duplicate is never seen. GetSettings
              ' works the other way: its setters let the last occurrence win.
              Exit While
            End If
          End If
          line = sr.ReadLine()
        End While
        sr.Close()
        sr.Dispose()
      End If

    Catch e As Exception
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath & _
                      "|pDomainShortCode=" & pDomainShortCode
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
      err = -1
    End Try

    Return response
  End Function

  '''<summary>
  ''' Add a line to the existing ini file
  '''</summary>
  Public Shared Function AddSetting(ByVal pIniPath As String, ByVal pDomainShortCode As String, ByVal pSetting As String, ByVal pValue As String, Optional WriteLine As Boolean = True) As Short
    ' Appends a [DOMAIN.Setting]value line without checking for an existing key, so a repeated
    ' call creates a duplicate: GetSetting then returns the first one and GetSettings applies the
    ' last. Only the domain is upper-cased; readers still match the setting name in any case. A
    ' missing file writes nothing and returns 0.
    Dim response As Short = 0, _
        ex As GLBExceptionBase = Nothing, _
        targetPath As String = pIniPath, _
        sw As System.IO.StreamWriter = Nothing,
        lineFormated As String,
        position As String = "?.?"
    Try
      If System.IO.File.Exists(pIniPath) Then             'check is path supplied, if so change targetpath to this value.
        targetPath = pIniPath
      Else
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
      End If

      If System.IO.File.Exists(targetPath) Then
        sw = System.IO.File.AppendText(targetPath)
        lineFormated = "[" & pDomainShortCode.ToUpper() & "." & pSetting & "]" & pValue
        ' With WriteLine False no newline is written, so the next append continues on the same
        ' line and becomes part of this value.
        If WriteLine Then sw.WriteLine(lineFormated) Else sw.Write(lineFormated)
        sw.Close()
      End If

    Catch e As Exception
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath & _
                      "|pDomainShortCode=" & pDomainShortCode
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
      response = -1
    Finally
      ' On the normal path sw is already closed; this Finally also releases it when an exception
      ' happens after AppendText.
      If sw IsNot Nothing Then sw.Dispose() : sw.Close() : sw = Nothing
    End Try

    Return response
  End Function

  '''<summary>
  ''' Add a comment line to the existing ini file
  '''</summary>
  Public Shared Function AddSettingComment(ByVal pIniPath As String, ByVal pComment As String, Optional WriteLine As Boolean = True) As Short
    ' Appends "#" followed by the comment, a line that GetSettings, GetSetting and SetSetting all
    ' skip. As with AddSetting, a missing file writes nothing and returns 0, and WriteLine False
    ' leaves the line open for the next append.
    Dim response As Short = 0, _
        ex As GLBExceptionBase = Nothing, _
        targetPath As String = pIniPath, _
        sw As System.IO.StreamWriter, _
        lineFormated As String, _
        position As String = "?.?"

    Try
      If System.IO.File.Exists(pIniPath) Then           'check is path supplied, if so change targetpath to this value.
        targetPath = pIniPath
      Else
        targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pIniPath)
        If Not System.IO.File.Exists(targetPath) Then targetPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin", pIniPath)
      End If

      If System.IO.File.Exists(targetPath) Then
        sw = System.IO.File.AppendText(targetPath)
        lineFormated = "#" & pComment
        If WriteLine Then sw.WriteLine(lineFormated) Else sw.Write(lineFormated)
        sw.Close()
      End If

    Catch e As Exception
      BGLBLogExt.TGLBLog.Clear()
      BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
      BGLBLogExt.TGLBLog.fldUserId = 0
      BGLBLogExt.TGLBLog.fldExecutable = Assembly.GetExecutingAssembly().GetName.Name
      BGLBLogExt.TGLBLog.fldClassName = "BGLBSetting"
      BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

      BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
      BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(e)
      BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
      BGLBLogExt.TGLBLog.fldPosition = position
      BGLBLogExt.TGLBLog.fldInfo = "pIniPath=" & pIniPath & _
                      "|pComment=" & pComment
      BGLBLogExt.Log(ex)

      ex = New WellaVan.GLBExceptionBase(e)
      response = -1
    End Try

    Return response
  End Function

#End Region

End Class
End Namespace
