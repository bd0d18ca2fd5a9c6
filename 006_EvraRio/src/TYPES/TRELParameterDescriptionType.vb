' Describes the relation module's configurable parameters to the MNMParameterDescriptionType base,
' all inside the constructor. Each block builds one MNMParameterInfoType and fills in its code,
' kind, domain, texts, group, GUID key, flags, data type and values. It then hands the entry to
' AddParameterInfo under its KeyUid. Titles, descriptions and the one syntax hint come from
' My.Resources, so they follow the resource culture in effect when the object is built. All values
' are held as text: booleans as the string CStr(False) yields, integers as digits such as CStr(1).
Imports WellaVan.ENUMS
Imports LyMNM_TYPES.TYPES

Namespace TYPES
Public Class TRELParameterDescriptionType
    Inherits MNMParameterDescriptionType

#Region " Constructor "

    Public Sub New()
      MyBase.New()


#Region " General parameters constants "

      ' One variable serves every entry; assigning a New instance at the start of each block keeps
      ' one entry's settings from carrying into the next.
      Dim wPI As MNMParameterInfoType

      ' ParameterType (ptBoolean) and DataType (DtBoolean) are set separately and must agree;
      ' Value and DefaultValue are both the text from CStr(False), not a Boolean.
      wPI = New MNMParameterInfoType()
      wPI.ParameterCd = "pREL_DISABLEMAP"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptBoolean
      ' Every entry is tagged with the same DomainInfo.DomainUid, read at the moment this
      ' constructor runs.
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Disable_the_map
      wPI.Description = My.Resources.The_map_will_be_disabled_when_
      wPI.Syntax = String.Empty
      wPI.GroupName = "MAP"
      ' KeyUid is the key each entry is added under, so every block needs its own distinct GUID.
      wPI.KeyUid = "{21AC428E-7C20-4FD9-B036-D3BFE6CC3E62}"
      ' Every entry in this constructor sets HasCustomValue, IsReserved and IsHidden to False.
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtBoolean
      wPI.Value = CStr(False) ' Default value
      wPI.DefaultValue = CStr(False)
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      ' Folder parameters pair ptFolder with DtString: the path is held as plain text, and the
      ' empty default means no path until one is set.
      wPI = New MNMParameterInfoType()
      wPI.ParameterCd = "pREL_COMMDOCSPATH"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptFolder
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Document_path_for_communicatio
      wPI.Description = My.Resources.Directory_path_location_for_do
      wPI.Syntax = String.Empty
      wPI.GroupName = "DOCUMENTS"
      wPI.KeyUid = "{3B1F0B03-07CF-4E55-8664-E15D8832B364}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty  ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Second folder entry in the DOCUMENTS group, with the same shape as the communication
      ' documents path above.
      wPI.ParameterCd = "pREL_DOCPATH"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptFolder
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.DocumentPath
      wPI.Description = My.Resources.Directory_path_location_for_re
      wPI.Syntax = String.Empty
      wPI.GroupName = "DOCUMENTS"
      wPI.KeyUid = "{9FD44996-CAC0-463D-A405-712A9521CDA9}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Subject and body share the group text LICENSE (EMAIL), space and parentheses included,
      ' which differs from the plain LICENSE group of the template path below.
      wPI.ParameterCd = "pREL_EMAILBODYLIC"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Email_body_licenses
      wPI.Description = My.Resources.Email_body_for_mailing_license
      wPI.Syntax = String.Empty
      wPI.GroupName = "LICENSE (EMAIL)"
      wPI.KeyUid = "{957CF58D-6A46-4E82-90DB-6B5AF72065C9}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty  ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      wPI.ParameterCd = "pREL_EMAILSUBJLIC"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Email_subject_licenses
      wPI.Description = My.Resources.Email_subject_for_mailing_the_
      wPI.Syntax = String.Empty
      wPI.GroupName = "LICENSE (EMAIL)"
      wPI.KeyUid = "{CE1190F0-850D-4B71-9C02-11CFA37B90CD}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Second Boolean flag, stored like pREL_DISABLEMAP: the text from CStr(False) in both Value
      ' and DefaultValue.
      wPI.ParameterCd = "pREL_HIDESEARCH"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptBoolean
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Hide_search_window
      wPI.Description = My.Resources.Hide_the_search_window_when_op
      wPI.Syntax = String.Empty
      wPI.GroupName = "GENERAL"
      wPI.KeyUid = "{831C1166-4944-4D49-94E2-4CB27D4119FA}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtBoolean
      wPI.Value = CStr(False) ' Default value
      wPI.DefaultValue = CStr(False)
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' License template folder sits in group LICENSE, separate from the LICENSE (EMAIL) group
      ' above.
      wPI.ParameterCd = "pREL_LICTMPLPATH"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptFolder
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Document_path_license_template
      wPI.Description = My.Resources.Directory_path_location_for_li
      wPI.Syntax = String.Empty
      wPI.GroupName = "LICENSE"
      wPI.KeyUid = "{F7D2899B-E7D5-4B91-A89F-2A35720C93D1}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' The only entry that sets HelpLocation; the [@DOMAIN.PATHPROGRAM] token is stored exactly
      ' as written, and this class performs no substitution on it.
      wPI.ParameterCd = "pREL_MAPQUESTKEY"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.MapQuest_key
      wPI.Description = My.Resources.Key_for_accessing_the_open_str
      wPI.Syntax = String.Empty
      wPI.GroupName = "MAP"
      wPI.KeyUid = "{1E447E39-13B4-4FBD-9AF7-FA3B62D619BA}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      wPI.HelpLocation = "[@DOMAIN.PATHPROGRAM]\MANUALS\LyREL00_EN_MapQuest.pdf"
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Integer entry whose Syntax hint comes from resources, the only non-empty Syntax here;
      ' Value and DefaultValue are both the text "1".
      wPI.ParameterCd = "pREL_MASTERADDRL"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptInteger
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Master_address_line
      wPI.Description = My.Resources.Address_line_to_be_used_for_lo
      wPI.Syntax = My.Resources._1_2_3_Address_line_1_is_defau
      wPI.GroupName = "MAP"
      wPI.KeyUid = "{E6B195D8-0D37-4DDD-81BF-28C94E946764}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtInteger
      wPI.Value = CStr(1) ' Default value
      wPI.DefaultValue = CStr(1)
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Reports folder; like the other folder entries, both its current and default value start as
      ' an empty path.
      wPI.ParameterCd = "pREL_REPORTPATH"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptFolder
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Reports_Path
      wPI.Description = My.Resources.Path_of_the_reports_templates_
      wPI.Syntax = String.Empty
      wPI.GroupName = "GENERAL"
      wPI.KeyUid = "{C3270A11-CA2C-441D-8C38-6A653499346A}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Uses DtEndpoint and is the only entry whose Value differs from its DefaultValue: Value
      ' starts empty while DefaultValue holds the VIES service address. Code that reads Value
      ' alone therefore sees empty until a value is set.
      wPI.ParameterCd = "pREL_VIESENDPOINT"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.VIES_Endpoint
      wPI.Description = My.Resources.Endpoint_for_the_european_VIES
      wPI.Syntax = String.Empty
      wPI.GroupName = "GENERAL"
      wPI.KeyUid = "{842416E3-F677-4A47-BA60-B5B0E445E226}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtEndpoint
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = "http://ec.europa.eu/taxation_customs/vies/services/checkVatService"
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' The six entries from printer name through batch image all share the PRINTER group.
      wPI.ParameterCd = "pREL_PRINTERNAME"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Printer_name
      wPI.Description = My.Resources.The_name_of_the_printer_if_you
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{44F9F341-7E2B-498B-BEB1-3A4AD3A82564}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Printer mode is free text (ptString) with an empty default; this class defines no allowed
      ' values for it.
      wPI.ParameterCd = "pREL_PRINTERMODE"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Printer_mode
      wPI.Description = My.Resources.The_mode_of_the_printer_USB_TC
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{3D72745F-600D-499F-8CA4-370DF01CE119}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' The IP address is held as a plain string; nothing here checks its format.
      wPI.ParameterCd = "pREL_PRINTERIPADRESS"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Printer_IP_adress
      wPI.Description = My.Resources.The_IP_adress_of_the_printer
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{BDADDD73-6E8B-4FAF-AEDC-6D79C392D977}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Integer port whose defaults are empty text rather than digits, so converting Value to a
      ' number needs an empty check first; compare pREL_MASTERADDRL, which defaults to "1".
      wPI.ParameterCd = "pREL_PRINTERIPPORT"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptInteger
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Printer_port
      wPI.Description = My.Resources.The_IP_port_of_the_printer
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{EFC26298-2456-4733-9508-20F7B70FCDFB}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtInteger
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Template and image locations are typed ptString rather than ptFolder, unlike the path
      ' entries above, and default to empty.
      wPI.ParameterCd = "pREL_BATCHTPL"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Batch_template
      wPI.Description = My.Resources.The_location_of_the_template_f
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{98DEE82E-1F21-4313-BE09-31090AFB5A2E}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)

      wPI = New MNMParameterInfoType()
      ' Logo location follows the same pattern as the batch template: PRINTER group, string type,
      ' empty default.
      wPI.ParameterCd = "pREL_BATCHIMG"
      wPI.ParameterType = LyMNM_TYPES.ENUMS.TMNMParameterTypeEnum.ptString
      wPI.DomainUid = DomainInfo.DomainUid
      wPI.Title = My.Resources.Batch_image
      wPI.Description = My.Resources.The_location_of_the_logo_for_t
      wPI.Syntax = String.Empty
      wPI.GroupName = "PRINTER"
      wPI.KeyUid = "{EC6E9CA1-4356-414D-96E5-3EAC2BCE5CAB}"
      wPI.HasCustomValue = False
      wPI.IsReserved = False
      wPI.IsHidden = False
      wPI.DataType = GLBDataTypeEnum.DtString
      wPI.Value = String.Empty ' Default value
      wPI.DefaultValue = String.Empty
      MyBase.AddParameterInfo(wPI.KeyUid, wPI)


#End Region

    End Sub

#End Region

End Class
End Namespace
