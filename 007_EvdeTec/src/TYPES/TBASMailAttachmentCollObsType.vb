' Observable collection of mail attachments, adding no members of its own.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TBASMailAttachmentCollObsType
    Inherits ObservableCollection(Of TBASMailAttachmentType)

End Class
End Namespace
