' Plain, non-notifying collection of mail attachments with no added members.
Namespace TYPES
Public Class TBASMailAttachmentCollType
    Inherits ObjectModel.Collection(Of TBASMailAttachmentType)


End Class
End Namespace
