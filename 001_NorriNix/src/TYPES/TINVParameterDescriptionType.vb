Imports WellaVan.ENUMS
Imports LyMNM_TYPES.TYPES
Imports LyMNM_TYPES.ENUMS

Imports LyREL00T.TYPES.DOMAINS

Namespace TYPES
  ''' <summary>
  ''' Describes the parameters of the invoicing module.
  ''' </summary>
  Public Class TINVParameterDescriptionType
    Inherits MNMParameterDescriptionType

    ''' <summary>
    ''' Initializes a new instance of the <see cref="TINVParameterDescriptionType"/> class.
    ''' </summary>
    Public Sub New()
      ' In Visual Basic an explicit MyBase.New call must be the first statement of a constructor,
      ' so all registrations come after it.
      MyBase.New()

      'General
      Dim oINVParameterInfo As MNMParameterInfoType
      ' One option variable is reused for all seven choices below. Each choice gets a fresh
      ' instance from New before its fields are set. Without that New, setting Title, Description
      ' and Value would change the option object already added to ValidValuesCollObs instead of
      ' creating a second one.
      Dim oINVParameterOption As MNMParameterInfoValidValueType

      ' A new instance is created for each parameter before any of its fields are set. Because of
      ' this, one entry's settings never overwrite the object already passed to AddParameterInfo.
      oINVParameterInfo = New MNMParameterInfoType()
      ' ParameterCd is a code string stored on the entry, but AddParameterInfo below is keyed by
      ' KeyUid. The two strings are set independently, so renaming the code does not change the
      ' key, and changing the key does not change the code.
      oINVParameterInfo.ParameterCd = "INV_PAR_OWNCOPYMODE"
      ' This is the only entry of type E in the constructor. It is also the only entry that adds
      ' anything to ValidValuesCollObs, so an option list belongs with the E type here.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.E
      ' Every entry in this constructor takes the same DomainInfo.DomainUid.
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      ' The generated My.Resources accessor is read once, when this constructor runs. The entry
      ' therefore keeps whatever text the resource gave for the UI culture current at that moment.
      oINVParameterInfo.Title = My.Resources.Resources.Own_document_copy_mode
      ' Here the description uses a different resource from the title. Several later entries, such
      ' as the email subject and body, pass one resource to both properties.
      oINVParameterInfo.Description = My.Resources.Resources.How_should_the_document_copy_f
      ' Every format argument is Environment.NewLine, so each placeholder in the resource text
      ' becomes a line break. String.Format ignores arguments the text does not use. A placeholder
      ' index of 6 or higher would throw a FormatException, so the resource text may only
      ' reference indexes 0 to 5.
      oINVParameterInfo.Syntax = String.Format(My.Resources.Resources.IS_Print_0_0_Email_1_1_NoActio, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine)
      ' Entries share a group only through identical GroupName text. This constructor uses
      ' "GENERAL", "SMTP", "REPORT" and "INVOICING", all in upper case.
      oINVParameterInfo.GroupName = "GENERAL"
      ' The key is a braced GUID kept as a string literal, not a Guid value. AddParameterInfo
      ' receives exactly these characters, braces included.
      oINVParameterInfo.KeyUid = "{3234B356-3053-4183-A066-5033AD03DA9C}"
      ' HasCustomValue, IsReserved and IsHidden are False for every parameter registered here.
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      ' In every entry here, DataType uses the same letter as ParameterType (E, T, N or L). Keep
      ' the two paired when adding a parameter.
      oINVParameterInfo.DataType = GLBDataTypeEnum.E
      ' Value and DefaultValue are empty, which matches none of the option values "0" to "6".
      oINVParameterInfo.Value = String.Empty
      ' DefaultValue is assigned on its own line, separate from Value. Every entry in this
      ' constructor sets both properties explicitly rather than relying on whatever
      ' MNMParameterInfoType starts with.
      oINVParameterInfo.DefaultValue = String.Empty
      'Create all possible options
      'Print only
      oINVParameterOption = New MNMParameterInfoValidValueType
      ' Title and Description come from the resource file. Options 3 to 6 use the same resource
      ' for both.
      oINVParameterOption.Title = My.Resources.Resources.Print
      oINVParameterOption.Description = My.Resources.Resources.Print_the_document
      ' Option values are strings, not numbers. The seven options use "0" to "6" in the order they
      ' are added, so a new option should take the next free string rather than reuse one.
      oINVParameterOption.Value = "0"
      ' Each option is added right after its three fields are set, so the collection follows the
      ' order of these blocks. That order is Print "0", Email "1", None "2", then the four invoice
      ' and annex choices "3" to "6". Moving a block changes its position in the collection but
      ' not its Value string.
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Email only
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.Email
      oINVParameterOption.Description = My.Resources.Resources.Email_the_document
      oINVParameterOption.Value = "1"
      ' This second option is added to the same collection as the first. Both remain separate
      ' objects because each block begins with its own New.
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Do Nothing
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.None
      oINVParameterOption.Description = My.Resources.Resources.No_action
      ' The None choice still carries its own value, "2". No action is an explicit selection that
      ' can be told apart from the empty Value and DefaultValue set on the entry above.
      oINVParameterOption.Value = "2"
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Print Invoice Only
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.Print_invoice_only
      oINVParameterOption.Description = My.Resources.Resources.Print_invoice_only
      oINVParameterOption.Value = "3"
      ' Options "3" and "4" split printing between invoice and annex. Options "5" and "6", below,
      ' combine email for one part with print for the other, as the block comments describe.
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Print Annex Only
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.Print_annex_only
      oINVParameterOption.Description = My.Resources.Resources.Print_annex_only
      oINVParameterOption.Value = "4"
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Send Invoice only Email and Print Annex
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.Email_invoice_only
      oINVParameterOption.Description = My.Resources.Resources.Email_invoice_only
      oINVParameterOption.Value = "5"
      ' Value "5" continues the run of strings begun at "0". The Value string, not the resource
      ' text, is what tells one option from another in the collection.
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)
      'Send Annex only Email and Print Invoice
      oINVParameterOption = New MNMParameterInfoValidValueType
      oINVParameterOption.Title = My.Resources.Resources.Email_annex_only
      oINVParameterOption.Description = My.Resources.Resources.Email_annex_only
      oINVParameterOption.Value = "6"
      ' This is the seventh and last option. Any new option belongs before the AddParameterInfo
      ' call below, so the entry is complete when it is handed to the base class.
      oINVParameterInfo.ValidValuesCollObs.Add(oINVParameterOption)

      ' The key passed here is read from KeyUid, so KeyUid must be set before this call. Every
      ' KeyUid in this constructor is distinct, and copying a block without changing it would give
      ' two parameters the same key.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      ' This is the second and last entry of the GENERAL group. It is a plain text entry with no
      ' option list.
      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_OWNCOPYEMAIL"
      ' Text entries add nothing to ValidValuesCollObs, so this class gives no fixed set of values
      ' to compare a stored string against.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      ' This has the same domain and group as the copy mode entry above, so both appear under
      ' "GENERAL".
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Own_document_copy_email_addres
      oINVParameterInfo.Description = My.Resources.Resources.Email_address_for_the_own_docu
      ' Only six entries in this constructor carry Syntax text: the copy mode entry, the three
      ' logical INVOICING entries that read a resource, and the two number formats. All the
      ' others, this one included, leave Syntax empty.
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "GENERAL"
      ' This key is the second of 33 passed to AddParameterInfo in this constructor. Each key
      ' literal appears exactly once.
      oINVParameterInfo.KeyUid = "{0196133A-0B72-4E59-A7C0-58632B571142}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = String.Empty
      oINVParameterInfo.DefaultValue = String.Empty

      ' Registration follows source order, so entries reach the base class group by group: GENERAL
      ' first, then SMTP, REPORT and INVOICING.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      'SMTP
      oINVParameterInfo = New MNMParameterInfoType()
      ' The SMTP entries are all text except the port (numeric) and the SSL switch (logical). All
      ' text entries here start with empty values.
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPHOST"
      ' This is the first of the 12 SMTP entries. They run from the host through to the attachment
      ' path and are registered back to back.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_host_address
      ' The description resource here is distinct from the title resource, as it is for the port
      ' and SSL entries that follow.
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_host_address_or_IP
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{364CE5C8-0AEE-424C-B6F7-17593042CF7A}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      ' The host is registered before the port and SSL entries that are meant to go with it. No
      ' entry here points to another, so that pairing exists only through the shared GroupName.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPPORT"
      ' This is the only entry of type N in the whole constructor.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.N
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_host_Port
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_host_port_number
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{800E67C0-E6EA-4BE7-98F6-A25F83D7ADE8}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.N
      ' The numeric port is given as the string "0" for both the value and the default.
      oINVParameterInfo.Value = "0"
      ' The port default matches its Value. Besides the two number formats, every entry here sets
      ' Value and DefaultValue to the same thing.
      oINVParameterInfo.DefaultValue = "0"

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This is the only logical entry in this constructor whose default is True. Every other one
      ' defaults to False.
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPENABLESL"
      ' The SSL switch is the first logical entry registered. It is one of seven L entries, and
      ' the other six all belong to the INVOICING group.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_Enable_SSL
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_enable_the_use_of_SSL_for
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      ' Each key is used once in the call below. Editing this literal while other code looks the
      ' entry up by the old key would leave that lookup unmatched.
      oINVParameterInfo.KeyUid = "{37425CAF-8BC1-4FFD-AA9F-5306B2075495}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      ' Logical entries take Boolean literals for Value and DefaultValue. Text, numeric and option
      ' entries take strings instead.
      oINVParameterInfo.Value = True
      ' DefaultValue is assigned the same Boolean literal as Value, so a fresh entry already holds
      ' its default of True.
      oINVParameterInfo.DefaultValue = True

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The user account entry comes right after the SSL switch and right before the password
      ' entry. Both use the SMTP group and the T/T pairing.
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPUSER"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_user_account
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_user_account_for_logging_
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{B2DA3DF9-13D0-4E6C-840F-D370A672913A}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)


      oINVParameterInfo = New MNMParameterInfoType()
      ' The password entry is registered with the same text type, group and empty starting values
      ' as the user account entry above. The flags stay False, as they do for every entry.
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPPASSWORD"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_user_account_password
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_user_account_password_for
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{275A1D85-6F4E-471B-86B5-F68196863BC6}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This description uses a separate resource member whose name differs from the title's only
      ' by a trailing 0. The two properties therefore read two distinct resource strings.
      oINVParameterInfo.ParameterCd = "INV_PAR_SMTPEMAIL"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.SMTP_sender_email_address
      oINVParameterInfo.Description = My.Resources.Resources.SMTP_sender_email_address0
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{469DDB9D-3D2C-4E00-9432-7080DC5E1304}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' From here to the attachment path, the codes begin with INV_PAR_EMAIL instead of
      ' INV_PAR_SMTP but still use GroupName "SMTP". Group membership comes from GroupName, not
      ' from the code prefix.
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILSUBJ"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_subject
      ' Title and Description read the same resource property, so editing that one resource
      ' changes both texts.
      oINVParameterInfo.Description = My.Resources.Resources.Email_subject
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{77BE8BB9-4B1B-4439-BFD8-C95186039651}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The body entry mirrors the subject entry. It is a text parameter whose title and
      ' description share one resource, with an empty starting value.
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILBODY"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_body
      oINVParameterInfo.Description = My.Resources.Resources.Email_body
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{B548DC3C-045A-4F4F-96A9-31E694680D08}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILREPLYTO"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_reply_to
      ' The reply-to entry has its own description resource, separate from its title resource.
      oINVParameterInfo.Description = My.Resources.Resources.Email_reply_to_address
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{195245B7-CEB0-48C9-B21C-8DA2DC2E8BF4}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILCOPYTOCC"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_copy_CC
      ' The CC and BCC entries take their descriptions from two separate resource members whose
      ' names differ only by a trailing 0. Editing one does not change the other.
      oINVParameterInfo.Description = My.Resources.Resources.Email_send_a_copy_to_address_i
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{C0AD4D3E-C743-4503-97BD-6FA39EB4A76C}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILCOPYTOBCC"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_copy_BCC
      ' This is the BCC counterpart of the CC entry above. It has the same type, group and empty
      ' defaults, but a different KeyUid and description resource.
      oINVParameterInfo.Description = My.Resources.Resources.Email_send_a_copy_to_address_i0
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      oINVParameterInfo.KeyUid = "{BF308C13-D3A1-4839-BF4A-6CF9791917DE}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The attachment path is the twelfth and last SMTP entry. The next entry starts the REPORT
      ' group.
      oINVParameterInfo.ParameterCd = "INV_PAR_EMAILATTPATH"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Email_attachment_path
      oINVParameterInfo.Description = My.Resources.Resources.Documents_stored_in_this_locat
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "SMTP"
      ' Like the other path entries, this one is stored as type T with no Syntax. The string is
      ' not checked as a path by anything in this class.
      oINVParameterInfo.KeyUid = "{86FBE215-F609-4568-9DBB-E9680382B0D0}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      'Reporting
      oINVParameterInfo = New MNMParameterInfoType()
      ' The REPORT group starts with a path entry. The template entries that follow it are
      ' separate text parameters with empty defaults.
      oINVParameterInfo.ParameterCd = "INV_PAR_PATHREPORT"
      ' The report path is a text entry, like every entry in the REPORT group. No entry in this
      ' group is logical or numeric.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Report_path
      oINVParameterInfo.Description = My.Resources.Resources.Path_to_the_reports_location
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{C3A4587F-E52C-4207-8B8B-186C1D538937}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The invoice template is registered directly before its _ANX companion. Each template is
      ' followed by its annex entry in the same way throughout this group.
      oINVParameterInfo.ParameterCd = "INV_PAR_INVOICE"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Invoice_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_invoices
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{5FC13071-6D98-478F-A9DB-4BD54CDEC0FD}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      ' The plain template and its annex partner are linked only by the shared code stem. Each has
      ' its own KeyUid, so they are registered as two independent parameters.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' Each template parameter has a companion with the _ANX suffix and its own KeyUid. Invoice,
      ' electronic invoice, pro forma, credit note and electronic credit note all follow this
      ' pattern.
      oINVParameterInfo.ParameterCd = "INV_PAR_INVOICE_ANX"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Invoice_annex_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_invoice_an
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{94C76690-6BC4-45A5-BB9B-6C83BE9AB278}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The electronic invoice and electronic credit note templates are separate entries from the
      ' printed ones. No electronic pro forma template is registered here.
      oINVParameterInfo.ParameterCd = "INV_PAR_EINVOICE"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Electronic_invoice_template
      ' The electronic invoice description uses its own resource member. The electronic annex and
      ' electronic credit note entries use further members that differ by a trailing digit.
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_electronic
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{AB13EEAE-DD5F-4D14-A3FE-5F18352CB7B8}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_EINVOICE_ANX"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Electronic_invoice_annex_templ
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_electronic0
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{A3166C6B-378F-458E-833C-5BED047D3053}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The pro forma template and its annex follow the same two-entry pattern as the invoice,
      ' with distinct KeyUids and empty values.
      oINVParameterInfo.ParameterCd = "INV_PAR_PROFORMA"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Proforma_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_proforma_p
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{E9521A6A-83B2-4E7E-AE9F-88313D752C97}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_PROFORMA_ANX"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Proforma_annex_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_proforma_a
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{26AB6733-DD4E-4C6A-AE5C-B8EE58AD2B43}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The credit note pair follows the pro forma pair, and the electronic credit note pair
      ' closes the group.
      oINVParameterInfo.ParameterCd = "INV_PAR_CREDIT"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Credit_note_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_credit_not
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{F54C9CFC-3188-4535-BDFD-C3E934FC9E5F}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_CREDIT_ANX"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Credit_note_annex_template
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_credit_not0
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{EA0EC826-F18F-4D9D-8C8A-305947B3C387}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_ECREDIT"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Electronic_credit_note_templat
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_electronic1
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{369DD9FA-DC75-414E-8B51-BF64224EA255}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The electronic credit note annex is the eleventh and last REPORT entry. The INVOICING
      ' group follows.
      oINVParameterInfo.ParameterCd = "INV_PAR_ECREDIT_ANX"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Electronic_credit_note_annex_t
      oINVParameterInfo.Description = My.Resources.Resources.Template_to_use_for_electronic2
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "REPORT"
      oINVParameterInfo.KeyUid = "{E810DE1B-E920-466B-85CB-32D50E15988C}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      'Invoicing
      oINVParameterInfo = New MNMParameterInfoType()
      ' This is the first of the eight INVOICING entries. The group holds five logical switches,
      ' the two number formats and one file location.
      oINVParameterInfo.ParameterCd = "INV_PAR_LOCKINV"
      ' This defaults to False, like every logical entry in the INVOICING group.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Lock_invoice_after_publish
      oINVParameterInfo.Description = My.Resources.Resources.Invoice_can_t_be_changed_anymo
      ' This logical entry leaves Syntax empty. The centralized logging, mail protection and OGM
      ' switches, by contrast, read their Syntax from resources.
      oINVParameterInfo.Syntax = String.Empty
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{3FB74FDD-A389-446F-B744-751BBB8C9E56}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      oINVParameterInfo.Value = False
      ' As with every L entry, DefaultValue repeats Value. This switch therefore starts out in its
      ' default state.
      oINVParameterInfo.DefaultValue = False

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' The centralized logging switch follows the lock switch in the same group, with the same
      ' False defaults.
      oINVParameterInfo.ParameterCd = "INV_PAR_CENTRLLOG"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Centralize_Logging
      oINVParameterInfo.Description = My.Resources.Resources.Logging_will_be_centralized_in
      ' Unlike LOCKINV and SMTPENABLESL, this logical entry takes its Syntax from a resource.
      ' PROSENDMAIL and USEOGM do the same.
      oINVParameterInfo.Syntax = My.Resources.Resources.True_Centralized_False_Logging
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{97A4D0CD-91C7-45AC-922B-83CF9D8C83DC}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      oINVParameterInfo.Value = False
      oINVParameterInfo.DefaultValue = False

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      oINVParameterInfo.ParameterCd = "INV_PAR_PROSENDMAIL"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Protect_send_mail
      oINVParameterInfo.Description = My.Resources.Resources.Prevent_sending_mail_without_p
      ' This Syntax resource is distinct from the one used by centralized logging, so each switch
      ' shows its own explanation of True and False.
      oINVParameterInfo.Syntax = My.Resources.Resources.True_Prevent_False_Do_not_prev
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{73D915C3-C891-4F3B-8FFE-DBBB5F4E4D83}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      oINVParameterInfo.Value = False
      oINVParameterInfo.DefaultValue = False

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      'ID Format
      Dim oINVParameterInfoVariable As MNMParameterInfoVariableType

      ' A fresh entry is created before the format parameter's fields are set, just as for the
      ' plain entries above.
      oINVParameterInfo = New MNMParameterInfoType()
      ' The token "[CATEGORYID]" appears both in this code and as the variable name registered
      ' below. Keep the two spellings identical, brackets included.
      oINVParameterInfo.ParameterCd = "INVFORM[CATEGORYID]"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Invoice_number_format 'My Resources Used
      oINVParameterInfo.Description = My.Resources.Resources.Invoice_number_format 'My Resources Used
      ' Syntax shows the same string that DefaultValue holds. Changing one without the other
      ' leaves the displayed example and the default out of step.
      oINVParameterInfo.Syntax = "INyy/00000"
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{74A2F8CA-6495-490D-92E2-4CD4F13CD282}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      ' INVFORM and CNFORM are the only entries whose Value differs from DefaultValue. Value
      ' starts empty while DefaultValue holds the format string.
      oINVParameterInfo.Value = String.Empty
      oINVParameterInfo.DefaultValue = "INyy/00000"
      'Add Variables
      oINVParameterInfoVariable = New MNMParameterInfoVariableType
      ' This must match the token inside ParameterCd above character for character.
      oINVParameterInfoVariable.VariableName = "[CATEGORYID]"
      ' Each number format entry receives exactly one variable, and no other entry in this
      ' constructor adds anything to VariableCollObs.
      oINVParameterInfo.VariableCollObs.Add(oINVParameterInfoVariable)

      ' The invoice number format is registered with its variable already attached, so the entry
      ' is complete when AddParameterInfo receives it.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This uses the same "[CATEGORYID]" token as the invoice format but is a separate parameter
      ' with its own KeyUid. Keep the token here and in the variable below identical too.
      oINVParameterInfo.ParameterCd = "CNFORM[CATEGORYID]"
      ' The credit note format is a text entry in the INVOICING group, like the invoice format
      ' above it.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Credit_Note_number_format 'My Resources Used
      oINVParameterInfo.Description = My.Resources.Resources.Invoice_number_format 'My Resources Used
      ' Identical to DefaultValue below; edit both together.
      oINVParameterInfo.Syntax = "INVyy/00000"
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{36A513B4-4080-44D7-A7F9-2604A3DD654A}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = String.Empty
      ' Here too Value stays empty while DefaultValue holds the format string, the same
      ' arrangement as the invoice format.
      oINVParameterInfo.DefaultValue = "INVyy/00000"
      'Add Variables
      oINVParameterInfoVariable = New MNMParameterInfoVariableType
      oINVParameterInfoVariable.VariableName = "[CATEGORYID]"
      oINVParameterInfo.VariableCollObs.Add(oINVParameterInfoVariable)

      ' Both format entries carry the same "[CATEGORYID]" variable name, but they reach the base
      ' class as separate parameters under different keys.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This code has no INV_PAR_ prefix, and neither do INVFORM[CATEGORYID], CNFORM[CATEGORYID]
      ' and SendINVWithHDetails. Use each code exactly as written rather than building it from a
      ' prefix.
      oINVParameterInfo.ParameterCd = "USEOGM"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Use_OGM_structure_on_invoices_
      oINVParameterInfo.Description = My.Resources.Resources.Use_OGM_structure_on_invoices_
      ' The OGM switch takes its Syntax from a resource, like centralized logging and mail
      ' protection, and its Title and Description share a single resource.
      oINVParameterInfo.Syntax = My.Resources.Resources.True_Use_False_Do_not_use_OGM
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{D0A695C5-6646-4E78-A5C7-732FB42C6C64}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      oINVParameterInfo.Value = False
      oINVParameterInfo.DefaultValue = False

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This file location entry is the only INVOICING text entry other than the two number
      ' formats. It uses empty Syntax, Value and DefaultValue.
      oINVParameterInfo.ParameterCd = "INV_PAR_INVOICETBL"
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.T
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.File_location_of_the_invoice_t
      oINVParameterInfo.Description = My.Resources.Resources.The_file_location_where_the_in
      ' Syntax is set with the literal "" here, while most earlier entries use String.Empty.
      oINVParameterInfo.Syntax = ""
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{87B665F5-84F6-4F50-A12F-2FF832924525}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.T
      oINVParameterInfo.Value = ""
      oINVParameterInfo.DefaultValue = ""

      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

      oINVParameterInfo = New MNMParameterInfoType()
      ' This is another code without the INV_PAR_ prefix, and it uses mixed case unlike the
      ' others. Keep its spelling and casing as written.
      oINVParameterInfo.ParameterCd = "SendINVWithHDetails"
      ' This is the last logical entry. Of the seven L entries registered here, only the SSL
      ' switch defaults to True.
      oINVParameterInfo.ParameterType = TMNMParameterTypeEnum.L
      oINVParameterInfo.DomainUid = DomainInfo.DomainUid
      oINVParameterInfo.Title = My.Resources.Resources.Send_invoice_with_details
      oINVParameterInfo.Description = My.Resources.Resources.Add_details_when_creating_UBL
      oINVParameterInfo.Syntax = ""
      oINVParameterInfo.GroupName = "INVOICING"
      oINVParameterInfo.KeyUid = "{DC0C84C1-1D6A-4C6D-977F-F4CE4330492D}"
      oINVParameterInfo.HasCustomValue = False
      oINVParameterInfo.IsReserved = False
      oINVParameterInfo.IsHidden = False
      oINVParameterInfo.DataType = GLBDataTypeEnum.L
      oINVParameterInfo.Value = False
      ' False for both Value and DefaultValue, matching the other INVOICING switches.
      oINVParameterInfo.DefaultValue = False

      ' This is the 33rd and final AddParameterInfo call. Once the constructor returns, the base
      ' class has been handed every entry, in the order written above.
      MyBase.AddParameterInfo(oINVParameterInfo.KeyUid, oINVParameterInfo)

    End Sub

  End Class

End Namespace
