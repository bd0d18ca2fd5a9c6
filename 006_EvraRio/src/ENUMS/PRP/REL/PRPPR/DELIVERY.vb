#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Implicit values give 10951 and 10952 after 10950. The second run counts from 10960, so
  ''' FTPPassword is 10969.
  ''' </summary>
  Public Enum DELIVERY As Long
    ''' <summary>
    ''' AddDeliveryNoteToParcel ends the first run at 10952, which leaves 10953 to 10959 free before
    ''' the explicit 10960.
    ''' </summary>
    <ma_Description("Electronic_Shipment_Note")> ElectronicDeliveryNote = 10950
    <ma_Description("Electronic_Shipment_Note_Email")> ElectronicDeliveryNoteEmail
    <ma_Description("Add_delivery_note_to_parcel")> AddDeliveryNoteToParcel
    <ma_Description("Preannouncement_Document_Requi")> CreatePreannouncementDocument = 10960
    ''' <summary>
    ''' From here to FTPPassword each value comes from its position, so inserting or reordering a
    ''' line renumbers everything below it. Same-named members in PURCHASE carry other numbers, such
    ''' as PurchOrderEmailFrom at 10234 there and 10962 here, so the enum type decides the key.
    ''' </summary>
    <ma_Description("Preannouncement_Communication_")> PurchaseCommunicationType
    <ma_Description("PurchOrderEmailFrom")> PurchOrderEmailFrom
    <ma_Description("PurchOrderEmailTo")> PurchOrderEmailTo
    <ma_Description("PurchOrderEmailcc")> PurchOrderEmailcc
    <ma_Description("PurchOrderEmailbcc")> PurchOrderEmailbcc
    <ma_Description("ExportFormat_PDF_XLS_XLSX")> ExportFormat
    <ma_Description("FTP_Path")> FTPPath
    <ma_Description("FTP_User")> FTPUser
    <ma_Description("FTP_Password")> FTPPassword
  End Enum
End Namespace
#End If
