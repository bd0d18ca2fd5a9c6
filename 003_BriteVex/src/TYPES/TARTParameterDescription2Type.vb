' Builds the whole catalogue of article-module settings inside the constructor. For each setting
' it fills one TPARParameterInfoType and hands it to the inherited AddPParameterInfo, together
' with its domain uid, group id and parameter id. Every block follows the same recipe: identity
' from an ENUMS.PAR.ART.PARPA member, a name from that member's description, a conversion type
' paired with a display type, help text, a default, and a place given by group code and sequence.
' One local variable is reused, but it gets a new instance before each block, so assignments for
' one setting never reach an object already registered. The constructor has no arguments and no
' branches, so every instance registers the same twenty-four entries in the same order.
Option Strict On
Option Explicit On
Option Infer On

Imports LyPAR_TYPES.TYPES
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports LyPAR_TYPES.TYPES.PARAMETER

Namespace TYPES
  ''' <summary>
  ''' Declares every setting of the article module. Each entry carries its description, data type,
  ''' display type, help text and default, and is registered under its domain, group and parameter
  ''' id. Entries are grouped by their group code in PARPARGR (GENERAL, SEARCH, PURCHASE, SALES,
  ''' TRANSLATIONS, REPLACEMENTS, REPOSITORY). Inside a group they are ordered by flxSequence.
  ''' </summary>
  Public Class TARTParameterDescription2Type
    Inherits TPARParameterDescriptionType

#Region "Constructors"

    ''' <summary>
    ''' The constructor is the only member of the class, so all registration happens here. To add a
    ''' setting, add one more block that sets the same fields in the same way and ends with the
    ''' AddPParameterInfo call.
    ''' </summary>
    Public Sub New()
      ' The base constructor runs before any AddPParameterInfo call, so whatever the base class
      ' prepares is in place when the first entry is added.
      MyBase.New()

      ' This one variable serves all twenty-four blocks. Each block starts by assigning a new
      ' instance to it and never edits the previous one, which has already been passed to
      ' AddPParameterInfo.
      Dim newTPARParameterInfoType As TPARParameterInfoType

      ' general
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' Every block builds a Guid from the same DomainInfo.DomainUid. Guid is a value type, so
      ' each entry holds its own copy of one identical domain id, and that id becomes the first
      ' key passed to AddPParameterInfo.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' The parameter id is the enum member's value converted to Long. It comes from
      ' PARPA.GENERAL, while the group comes from PARPARGR further down. The two are matched by
      ' hand, and nothing here checks that a PARPA.GENERAL member really lands in the GENERAL
      ' group.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.GENERAL.DefaultGroupId, Long)
      ' The display name is not a literal. It is whatever EnumHelper.GetEnumDescription returns
      ' for the member, so editing that description changes the name of this setting.
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.GENERAL.DefaultGroupId)
      ' flxDescription is the short text, and flxExtraInformation below holds the longer help
      ' text; the two are set independently.
      newTPARParameterInfoType.flxDescription = "Default group ID when repository doesn't contain a classification of the article"
      ' Conversion type and display type are set separately but always appear in matching pairs in
      ' this constructor: DOUBLE with Number, INTEGER with Integer, and STRING with FileSelection
      ' or ShortDescription.
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.DOUBLE
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Number
      ' An empty help text is allowed; seven of the twenty-four entries leave it empty.
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      ' No setting in this constructor takes a variable, so every block sets HasVariable to False
      ' and leaves the variable description empty.
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      ' Numeric settings get a numeric literal as default, and STRING settings get String.Empty.
      ' Here the default group id is 0.
      newTPARParameterInfoType.flxDefaultValueObject = 0
      ' Group plus sequence fix the position. This entry is in GENERAL at position 0, the first of
      ' four GENERAL entries numbered 0 to 3.
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.GENERAL, Long)
      newTPARParameterInfoType.flxSequence = 0
      ' Every entry gets state 1 and flagset 0 with no exception, so a new block should copy both
      ' values to match the others.
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      ' Each entry gets its own new option collection. No options are added to any of them in this
      ' constructor.
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      ' The three keys are read from the object just filled, so flxDomainUid, flxGroupId and
      ' flxParameterId must be assigned before this call. Changing them afterwards does not alter
      ' the keys already passed.
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' A fresh instance again, so the entry registered just above stays untouched.
      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' This GENERAL RepositoryPath is the base path. The help texts of the PURCHASE, SALES,
      ' TRANSLATIONS and REPLACEMENTS RepositoryPath entries say those entries take precedence
      ' over it.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.GENERAL.RepositoryPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.GENERAL.RepositoryPath)
      newTPARParameterInfoType.flxDescription = "Path to the article repository"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      ' FileSelection is the display type of every path setting in this constructor, including
      ' those whose help text asks for a directory.
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      ' Path settings default to String.Empty, so no path is preset by this constructor.
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.GENERAL, Long)
      ' Sequence 1 places the repository path right after the default group id within GENERAL.
      newTPARParameterInfoType.flxSequence = 1
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ArticleImagePath follows the same recipe as RepositoryPath, with STRING, FileSelection and
      ' an empty default, at GENERAL position 2.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.GENERAL.ArticleImagePath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.GENERAL.ArticleImagePath)
      newTPARParameterInfoType.flxDescription = "Path to the article images"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      ' The help text speaks of local images, which sets this path apart from the repository
      ' paths.
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory of the local article images"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.GENERAL, Long)
      newTPARParameterInfoType.flxSequence = 2
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ShortCodePrefix is a STRING shown as a short text field rather than a file chooser.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.GENERAL.ShortCodePrefix, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.GENERAL.ShortCodePrefix)
      newTPARParameterInfoType.flxDescription = "ShortCode when article has no prefix"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      ' The help text offers two inputs, _GEN or an empty value. The default String.Empty matches
      ' the second.
      newTPARParameterInfoType.flxExtraInformation = "_GEN or empty"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.GENERAL, Long)
      ' Sequence 3 is the last of the GENERAL group, so a new GENERAL setting would take sequence
      ' 4.
      newTPARParameterInfoType.flxSequence = 3
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' search
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' The SEARCH group starts here with six entries at sequences 0 to 5: three description
      ' labels, then SearchLimit, LocalLimit and GlobalLimit.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' Description1Text, Description2Text and Description3Text are parallel blocks. They differ
      ' only in enum member, description text and sequence (0, 1, 2), and each holds the text
      ' shown for one description search.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.Description1Text, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.Description1Text)
      newTPARParameterInfoType.flxDescription = "The text to show when searching on description 1"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      ' The group switches to SEARCH here, and the sequence count starts again at 0 for the new
      ' group.
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' This is the second label, the same as the first apart from member, wording and sequence 1.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.Description2Text, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.Description2Text)
      newTPARParameterInfoType.flxDescription = "The text to show when searching on description 2"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 1
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' This is the third label, at sequence 2. Any further description label would slot in here
      ' and push the limits down one place.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.Description3Text, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.Description3Text)
      newTPARParameterInfoType.flxDescription = "The text to show when searching on description 3"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 2
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' SearchLimit caps how many articles a search returns.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.SearchLimit, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.SearchLimit)
      newTPARParameterInfoType.flxDescription = "The maximum number of articles to return when searching"
      ' The three SEARCH limits use INTEGER with the Integer display, while DefaultGroupId and
      ' ReleaseLimit use DOUBLE with Number.
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.INTEGER
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Integer
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      ' SearchLimit is the only entry in this constructor with a non-zero default, 100 articles.
      ' All other numeric defaults are 0.
      newTPARParameterInfoType.flxDefaultValueObject = 100
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 3
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' LocalLimit and GlobalLimit are a mirrored pair with the same types and a default of 0.
      ' They differ only in which article table the help text names and in sequence, 4 versus 5.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.LocalLimit, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.LocalLimit)
      newTPARParameterInfoType.flxDescription = "Limit of articles in local article table"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.INTEGER
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Integer
      ' The help text ties this limit to searching in an article selector against the local
      ' article table.
      newTPARParameterInfoType.flxExtraInformation = "Limit on the number of articles that are retrieved from the local article table when searching in an article selector"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = 0
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 4
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' This is the global counterpart of LocalLimit, placed last in SEARCH at sequence 5.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SEARCH.GlobalLimit, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SEARCH.GlobalLimit)
      newTPARParameterInfoType.flxDescription = "Limit of articles in global article table"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.INTEGER
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Integer
      ' Same wording as the LocalLimit help text, with the global article table named instead.
      newTPARParameterInfoType.flxExtraInformation = "Limit on the number of articles that are retrieved from the global article table when searching in an article selector"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = 0
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SEARCH, Long)
      newTPARParameterInfoType.flxSequence = 5
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' purchase
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' The PURCHASE group holds two entries: RepositoryPath at sequence 0 and MaxDate at sequence
      ' 1.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' PURCHASE, SALES, TRANSLATIONS and REPLACEMENTS each declare their own RepositoryPath from
      ' their own enum. Their numeric ids may coincide because they come from different enums, and
      ' the group id passed to AddPParameterInfo is what keeps the keys apart.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.PURCHASE.RepositoryPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.PURCHASE.RepositoryPath)
      newTPARParameterInfoType.flxDescription = "Path to the article purchase repository"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      ' The precedence over the GENERAL RepositoryPath exists here only as help text. This
      ' constructor stores the text and applies no override.
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory with the purchase prices. This value overrules the general path of the article repository. This value overrules the repository path in GENERAL."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.PURCHASE, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' MaxDate is declared as a STRING with a short text display, not as a date type.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.PURCHASE.MaxDate, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.PURCHASE.MaxDate)
      newTPARParameterInfoType.flxDescription = "Maximum predefined delivery date for suppliers"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      ' String.Format puts vbNewLine in place of {0}, so the help text shows on two lines: the
      ' explanation, then the example WD-10 meaning ten working days. The empty default
      ' corresponds to the case where all suppliers are evaluated.
      newTPARParameterInfoType.flxExtraInformation = String.Format("To prevent the selection of suppliers with very long delivery dates (used for eg stock), a maximum delivery period can be set. When empty all suppliers will be taken in the evaluation of the best supplier.{0}eg WD-10 = 10 working days", vbNewLine)
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.PURCHASE, Long)
      ' MaxDate closes PURCHASE at sequence 1.
      newTPARParameterInfoType.flxSequence = 1
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' sales
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' SALES has a single entry at sequence 0, and so do TRANSLATIONS and REPLACEMENTS.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.SALES.RepositoryPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.SALES.RepositoryPath)
      newTPARParameterInfoType.flxDescription = "Path to the article sales repository"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      ' The help text has the same structure as in PURCHASE, with sales prices named as the
      ' directory content.
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory with the sales prices. This value overrules the general path of the article repository. This value overrules the repository path in GENERAL."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      ' Only the group id and the enum source separate this block from the PURCHASE
      ' RepositoryPath. The rest of the recipe is the same.
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.SALES, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' translations
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' TRANSLATIONS RepositoryPath, built like the SALES one, at sequence 0 of its own group.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.TRANSLATIONS.RepositoryPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.TRANSLATIONS.RepositoryPath)
      newTPARParameterInfoType.flxDescription = "Path to the article translations repository"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      ' The help text names translations as the directory content and repeats the precedence over
      ' GENERAL.
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory with the translations. This value overrules the general path of the article repository. This value overrules the repository path in GENERAL."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.TRANSLATIONS, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' replacements
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' REPLACEMENTS RepositoryPath, again a single entry at sequence 0.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPLACEMENTS.RepositoryPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPLACEMENTS.RepositoryPath)
      newTPARParameterInfoType.flxDescription = "Path to the article translations repository"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      ' The help text limits this path to replacements used for read actions.
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory with the replacements for read actions. This value overrules the general path of the article repository. This value overrules the repository path in GENERAL."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      ' The group comes from PARPARGR.REPLACEMENTS, matching the PARPA.REPLACEMENTS member used
      ' for the id.
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPLACEMENTS, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      ' repository
      newTPARParameterInfoType = New TPARParameterInfoType()
      ' REPOSITORY is the largest group, with nine entries at sequences 0 to 8: five folder paths,
      ' the language list and three numeric settings.
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' CentralPath, ClientPath and ServerPath are three separate settings with identical types
      ' and empty defaults, and nothing here links one to another.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.CentralPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.CentralPath)
      newTPARParameterInfoType.flxDescription = "Path to the central repository folder"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory for the central repository"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 0
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ClientPath sits at sequence 1, between the central and server paths.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.ClientPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.ClientPath)
      newTPARParameterInfoType.flxDescription = "Path to the client repository folder"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory for the client repository."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 1
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ServerPath is at sequence 2, the last of the three repository folder paths.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.ServerPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.ServerPath)
      newTPARParameterInfoType.flxDescription = "Path to the server repository folder"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the directory for the server repository"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 2
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ETLPath is another folder path. Its help text spells out the abbreviation as extract,
      ' transform and load.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.ETLPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.ETLPath)
      newTPARParameterInfoType.flxDescription = "Path to the ETL folder"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the folder for extract, transform and load"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 3
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' WorkPath is at sequence 4, the last folder path in REPOSITORY.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.WorkPath, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.WorkPath)
      newTPARParameterInfoType.flxDescription = "Path to the working folder"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.FileSelection
      newTPARParameterInfoType.flxExtraInformation = "Select the path to the working folder"
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 4
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' Languages is held in one STRING rather than as a list of options. Its option collection is
      ' left empty like all the others.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.Languages, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.Languages)
      newTPARParameterInfoType.flxDescription = "List of all available languages"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.STRING
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.ShortDescription
      ' The help text asks for language entries joined by ';'. For example, a value with two
      ' languages has one semicolon between them, and an empty value, the default, lists none.
      newTPARParameterInfoType.flxExtraInformation = "Fill in the available languages seperated by ';'."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = String.Empty
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 5
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' ReleaseLimit sets how many files are retrieved for confirmation.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.ReleaseLimit, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.ReleaseLimit)
      newTPARParameterInfoType.flxDescription = "Maximum amount of files retrieved for confirmation"
      ' ReleaseLimit is declared DOUBLE with the Number display type, the same pairing as
      ' DefaultGroupId.
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.DOUBLE
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Number
      newTPARParameterInfoType.flxExtraInformation = "Fill in the maximum amount to be retrieved for confirmation."
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = 0
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 6
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' VersionBackupDays and VersionBackupCount form a pair of INTEGER settings, both defaulting
      ' to 0, placed at sequences 7 and 8.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.VersionBackupDays, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.VersionBackupDays)
      newTPARParameterInfoType.flxDescription = "Amount of days a version should be kept as backup"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.INTEGER
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Integer
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = 0
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 7
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

      newTPARParameterInfoType = New TPARParameterInfoType()
      newTPARParameterInfoType.flxDomainUid = New Guid(DomainInfo.DomainUid)
      ' VersionBackupCount counts versions, while VersionBackupDays counts days; both are kept as
      ' separate settings.
      newTPARParameterInfoType.flxParameterId = CType(ENUMS.PAR.ART.PARPA.REPOSITORY.VersionBackupCount, Long)
      newTPARParameterInfoType.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.ART.PARPA.REPOSITORY.VersionBackupCount)
      newTPARParameterInfoType.flxDescription = "Amount Of versions that should be kept As backup"
      newTPARParameterInfoType.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.INTEGER
      newTPARParameterInfoType.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.Integer
      newTPARParameterInfoType.flxExtraInformation = String.Empty
      newTPARParameterInfoType.flxHasVariable = False
      newTPARParameterInfoType.flxVariableDescription = String.Empty
      newTPARParameterInfoType.flxDefaultValueObject = 0
      newTPARParameterInfoType.flxGroupId = CType(ENUMS.PAR.ART.PARPARGR.REPOSITORY, Long)
      newTPARParameterInfoType.flxSequence = 8
      newTPARParameterInfoType.flxState = 1
      newTPARParameterInfoType.flxFlagset1 = 0
      newTPARParameterInfoType.flxTPARParameterOptionCollObs = New ADMINISTRATION.TPARParameterOptionCollObsType()
      ' This is the last registration. A new REPOSITORY setting added after it would take sequence
      ' 9.
      Me.AddPParameterInfo(newTPARParameterInfoType.flxDomainUid, newTPARParameterInfoType.flxGroupId, newTPARParameterInfoType.flxParameterId, newTPARParameterInfoType)

    End Sub

#End Region

  End Class
End Namespace
