' Empty subclass of ObservableCollection(Of TAPPreannouncementRequestInvoiceDetailType) that adds
' no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPPreannouncementRequestInvoiceDetailCollobsType
    Inherits ObservableCollection(Of TAPPreannouncementRequestInvoiceDetailType)


End Class
End Namespace
