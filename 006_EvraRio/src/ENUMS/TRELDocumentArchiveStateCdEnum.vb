' Archive state of a document; New is 0, so DownloadedByCustomer takes 1.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS
  Public Enum TRELDocumentArchiveStateCdEnum As Short
    <ma_Description("New_document")> [New] = 0
    <ma_Description("Downloaded_by_customer")> DownloadedByCustomer
  End Enum
End Namespace
#End If
