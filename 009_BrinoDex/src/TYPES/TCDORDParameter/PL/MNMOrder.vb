' Declares public String constants, each a GUID written in braces, that serve as fixed identifiers
' for order settings. The class has no state, constructor or methods, so these values are its
' whole content. The constants are grouped by topic: general order settings, an intercompany
' target block and a matching source block, a CMR block, and a few further order rules at the end.
' Because they are Const, Visual Basic copies each value into every caller at compile time.
' Changing a GUID therefore takes effect in other assemblies only after they are rebuilt, while
' renaming a constant leaves its value unchanged.
Namespace TYPES.TCDORDParameter.PL
Public Class MNMOrder
  'cORD parameters for partners are not used here, in the partner screen the basic LOR_KEY of the partner means VAL_1.
  Public Const cORD_DEFAULTCURRENCY As String = "{9D487249-0F0A-48F9-8560-95368E0AD0B8}"
  Public Const cORD_DOCPATH As String = "{984EA9B3-348B-43B5-BD64-5AF44A65C2CE}"
  Public Const cORD_DOCTABLEPATH As String = "{BDE7332B-39A6-4A14-864B-3B12442B89E4}"
  Public Const cORD_EBDMBSEQNR As String = "{F3809E4A-3653-4B8E-B31E-BAEB39111D39}"
  Public Const cORD_EMAILBODY As String = "{99DE1D35-DF91-476B-AA33-B62CD0A016B4}"
  Public Const cORD_EMAILPASSWORD As String = "{485AB726-48DF-4FB5-BA66-C5160428FF9B}"
  Public Const cORD_EMAILSUBJECT As String = "{3EC214CC-620E-4E3B-88E9-5A785B6AD8C5}"
  Public Const cORD_EXPORTDIR As String = "{CC51A8AE-DDD7-4FA6-BE96-5476C18ABDD4}"
  Public Const cORD_EXPORTORDERTOERP As String = "{F85ACF73-A887-423D-B707-CEC6FB2F789D}"
  Public Const cORD_ARCHIVEPATH As String = "{209A29C6-EC80-4A68-9BCB-F489A0621AA6}"
  Public Const cORD_NUMBERINGPERCAT As String = "{A61393A8-31CF-4F64-925F-7C669CC73ADA}"
  Public Const cORD_QUANTDATAFORMAT As String = "{A922ACF7-2BE4-4975-AD6B-ED2FC959227C}"
  Public Const cORD_LOCALGLOBALDB As String = "{13098066-C510-4A96-AE40-C2D4B76D9F95}"
  Public Const cORD_PDFEXPORTPATH As String = "{B5ADC345-8CD0-41F3-B66C-856C483A45F4}"
  Public Const cORD_PDFTHRIFTEXPORTPATH As String = "{60FD3F58-32A2-4680-B850-BFF20B48CEB3}"
  Public Const cORD_REACTORDERSENTTOERP As String = "{D84240D5-E13A-4178-B9D6-C016EA5D4B76}"
  Public Const cORD_REPORTSPATH As String = "{73393ACB-435C-4B4C-BBA7-27DDCB583F7D}"
  Public Const cORD_SELECTLATESTREPLA As String = "{E54C898D-DDBC-40C6-B037-A7690C1EC20C}"
  Public Const cORD_SELECTMULTIARTICLES As String = "{A83E0A32-8D91-44C4-8811-25604FF1AB96}"
  Public Const cORD_THRIFTDOCSLOCATION As String = "{BA5B7F4C-482D-4511-97BF-E7DCF8D13A58}"
  Public Const cORD_UNLIMITEDORDERCOPY As String = "{62227491-0414-47A3-82B0-877185898009}"
  Public Const cORD_CHECKDELIVERYDATE As String = "{0EFD3874-5A54-46D6-A345-3FDA1715015D}"
  Public Const cORD_AUTOMATICCANCELPERIOD As String = "{500BCA96-7254-420B-968B-02C5C1E847AF}"
  Public Const cORD_DESCRCODE As String = "{EF9BF73A-8AB3-49F2-803F-426D636AC4AC}"
  Public Const cORD_DEFAULTDESCRCODE As String = "{EA4090CC-503C-4488-BF0D-72AD3AB357DB}"
  Public Const cORD_USERSETTINGSPATH As String = "{F92EA367-A260-45F2-8C45-A02B4704A3AF}"
  Public Const cORD_CHECKPREVIOUSORDERTAGS As String = "{83953BE4-0BC8-4A9D-9627-61DD9502802C}"
  Public Const cORD_CHECKPREVIOUSORDERLINES As String = "{FFC8B169-38F0-40CD-8381-9599B54D811D}"
  Public Const cORD_DAYSBACKFORCHECK As String = "{C347E644-5EC0-48BC-A4BA-B08333C33289}"
  Public Const cORD_COMPAREPERC As String = "{9FCAA216-F969-4422-BBFF-F4422DD4416C}"

  ''' <summary>
  ''' The intercompany names start with a capital C while the others use a lower-case c. Visual
  ''' Basic identifiers are case-insensitive, so CORD_X and cORD_X are the same name, and a new
  ''' constant must not repeat an existing name in either casing.
  ''' </summary>
  Public Const CORD_ICACTIVATION As String = "{CBE60C97-1938-4FED-B833-85C664687219}" 'IC stands for INTERCOMPANY
  ''' <summary>
  ''' After the activation constant, the target side has two parallel blocks of four, one for the
  ''' order location and one for the delivery location. Each block holds, in order, the type, the
  ''' target, the user and the password.
  ''' </summary>
  Public Const CORD_ICORDERLOCATIONTARGETTYPE As String = "{E4A38388-D507-4C18-B9CB-340F7CFDAE74}" 'Location Target Type
  Public Const CORD_ICORDERLOCATIONTARGET As String = "{A59F8FD3-E328-4BBF-8984-970EE962C768}" 'Order location Target
  Public Const CORD_ICORDERLOCATIONUSERTARGET As String = "{1997D461-D198-408D-9A2D-E841664B1136}" 'Order location user Target reference to LyDTF98TRBaseConfig
  Public Const CORD_ICORDERLOCATIONPASSWORDTARGET As String = "{283A4203-8FA9-45FC-8123-39308EDF05DC}" 'Order location password Target reference to LyDTF98TRBaseConfig
  Public Const CORD_ICDELIVERYLOCATIONTARGETTYPE As String = "{CBD3F9EA-571A-4037-B6AB-EC0A58C4BEA3}" 'Location Target Type
  Public Const CORD_ICDELIVERYLOCATIONTARGET As String = "{6101F8B4-DD41-424C-916A-0108C210B74E}" 'Order location Target
  Public Const CORD_ICDELIVERYLOCATIONUSERTARGET As String = "{EDCECEE8-CE9F-4098-9984-9F6454A00962}" ' Order location user Target reference to LyDTF98TRBaseConfig
  Public Const CORD_ICDELIVERYLOCATIONPASSWORDTARGET As String = "{6456291B-FD0A-4BC2-A0F0-0505DCB0AEF9}" 'Order location password Target reference to LyDTF98TRBaseConfig

  ''' <summary>
  ''' The source side mirrors the target side one-for-one: eight constants in the same order, with
  ''' Target replaced by Source in each name. An addition to one side fits the same slot on the
  ''' other.
  ''' </summary>
  Public Const CORD_ICORDERLOCATIONSOURCETYPE As String = "{86A3EF82-C114-46C8-9A41-88383CE40E1C}" 'Location Source Type
  Public Const CORD_ICORDERLOCATIONSOURCE As String = "{D19AD1D4-C61D-491C-BDAD-EE8FF74A517A}" 'Order location Source
  Public Const CORD_ICORDERLOCATIONUSERSOURCE As String = "{5C6BE2F7-CE22-4118-A78E-13E6785998D2}" ' Order location user Source reference to LyDTF98TRBaseConfig
  Public Const CORD_ICORDERLOCATIONPASSWORDSOURCE As String = "{2A07D298-4F41-4B4F-A822-BD0784877A26}" 'Order location password Source reference to LyDTF98TRBaseConfig
  Public Const CORD_ICDELIVERYLOCATIONSOURCETYPE As String = "{1B119271-5946-4B73-8DDC-283078E3A6F3}" 'Location Source Type
  Public Const CORD_ICDELIVERYLOCATIONSOURCE As String = "{E006946C-6EBD-4020-96FD-A83235271371}" 'Order location Source
  Public Const CORD_ICDELIVERYLOCATIONUSERSOURCE As String = "{C9D04FFD-24CD-4422-9E31-02F767F90C64}" 'Order location user Source reference to LyDTF98TRBaseConfig
  Public Const CORD_ICDELIVERYLOCATIONPASSWORDSOURCE As String = "{A209499C-7349-4FD1-AFA3-651E4BD97CF6}" 'Order location password Source reference to LyDTF98TRBaseConfig
  ''' <summary>
  ''' This constant belongs to the intercompany group but keeps the lower-case prefix, which is the
  ''' same identifier under Visual Basic's case-insensitive rules.
  ''' </summary>
  Public Const cORD_ICUID As String = "{9A8B9145-B47B-4B2D-ACF9-7A55E866F7CB}" ' Intercompany UID with location added

  ''' <summary>
  ''' The CMR info lines carry a two-digit suffix from 01 to 10, so their names sort in numeric
  ''' order. An eleventh line would follow as cORD_CMRInfoLine11.
  ''' </summary>
  Public Const cORD_CMRInfoLine01 As String = "{1685861E-CDFB-4038-A157-6D6A64A2CD73}"
  Public Const cORD_CMRInfoLine02 As String = "{7003CD29-E8EC-4AB8-AA23-B9CE6F3252B0}"
  Public Const cORD_CMRInfoLine03 As String = "{A31CA3C8-0DD5-4F2A-B19C-E0206F33A4A8}"
  Public Const cORD_CMRInfoLine04 As String = "{DC6F2881-3B75-49CD-9AB8-B45908F44812}"
  Public Const cORD_CMRInfoLine05 As String = "{BC92281D-C714-4B75-8F35-D4A6D0AAE020}"
  Public Const cORD_CMRInfoLine06 As String = "{6B51A6E1-393A-4C1C-832C-F2872733B7B2}"
  Public Const cORD_CMRInfoLine07 As String = "{C1EE8383-77DC-46C1-B630-879243C20B5D}"
  Public Const cORD_CMRInfoLine08 As String = "{E257EC6E-9C7D-4FF3-A61C-60A264C28825}"
  Public Const cORD_CMRInfoLine09 As String = "{1A325E59-2ACC-44ED-84E4-9262C5497534}"
  Public Const cORD_CMRInfoLine10 As String = "{AFB72078-5029-432D-ADF1-E4A4FF96D699}"
  ''' <summary>
  ''' The Can* constants form a set of separate switches, one per action, rather than a single
  ''' combined value. The print switches for delivery notes and orders sit here as well, even though
  ''' they have no CMR in their names.
  ''' </summary>
  Public Const cORD_CMRCanDriverAccept As String = "{F4B4F1A0-189F-4453-896A-EF7BC6A44F9F}"
  Public Const cORD_CMRCanDriverSign As String = "{8CFB8D5E-6C5E-42C5-9DED-294BB28F8081}"
  Public Const cORD_CMRCanSenderSign As String = "{6CB2CD99-D5E0-4E96-8ECD-52EB5971D360}"
  Public Const cORD_CMRCanOpenDocumentDriver As String = "{D8499583-8645-4516-8AD5-E4BDD6575EC5}"
  Public Const cORD_EncryptedCMRPath As String = "{4DEBB012-B2D7-4941-A28E-7CE616BFBF79}"
  ''' <summary>
  ''' The CMR screen position and the CMR driver screen position are kept apart, and the top and
  ''' left offsets are two independent constants.
  ''' </summary>
  Public Const cORD_CMRDriverScreenPosition As String = "{E0AABF7F-3B27-45E6-B15B-417E0BCBC9A3}"
  Public Const cORD_CMRScreenPosition As String = "{0B1833F7-730D-49E1-95D4-1684B777BBEC}"
  Public Const cORD_CMRTopOffset As String = "{A1308F94-BE6A-4519-AD5B-D631506BECF3}"
  Public Const cORD_CMRLeftOffset As String = "{9FCA5F7B-5AD1-4DCC-B181-46D4CF20AE82}"
  Public Const cORD_CMRBackgroundImageFullPath As String = "{7CBD7E0F-B9A8-42B5-B3AF-21A5B5290CAF}"
  Public Const cORD_CMRCanPrint As String = "{9FAF9CEF-EF3B-4548-9CB5-10890D7A0C1C}"
  Public Const cORD_DeliveryNoteCanPrint As String = "{D5775FA4-65FD-45F5-AA2A-3FC5FC059550}"
  Public Const cORD_CMRSavePDF As String = "{F3A99C9F-DC94-4749-B185-3B8770DA6415}"
  Public Const cORD_OrderCanPrint As String = "{A6E8A688-6DCD-49BE-90E6-4DAA47A0D683}"
  Public Const cORD_CMRShowPrevious As String = "{C7386F8B-BD4D-4FC8-957B-708E9F1D520E}"
  Public Const cORD_CMRVersion As String = "{F38F69D3-45E5-4E27-A99E-05312789FF8E}"
  ''' <summary>
  ''' From here on the constants no longer belong to the CMR block, even though they follow it
  ''' directly.
  ''' </summary>
  Public Const cORD_PREANPERIOD As String = "{1929702B-7961-4D9D-A6E6-DDE96C103440}"
  Public Const cORD_PREANDATAPATH As String = "{7DC223AA-57D3-459E-B727-3DD62C837E4B}"
  Public Const cORD_POINVPATH As String = "{16BCAF88-EA98-4DA4-9A9B-18389AE9301E}"
  Public Const cORD_ASSIGNKEEPCANCELREQ As String = "{570177F7-DD36-48C8-A5CA-6E3A6247E6BD}" 'Assign keep/cancel request
  Public Const cORD_OVERRULEMINORDERQUANT As String = "{990EEF9D-9D46-4F5E-8840-14B277CD0FB0}" 'Add min and max order quantity to each partnumber
End Class
End Namespace
