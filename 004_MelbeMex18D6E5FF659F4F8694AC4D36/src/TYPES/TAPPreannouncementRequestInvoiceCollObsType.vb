' Empty subclass of ObservableCollection(Of TAPPreannouncementRequestInvoiceType) that adds no
' members.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TAPPreannouncementRequestInvoiceCollObsType
    Inherits ObservableCollection(Of TAPPreannouncementRequestInvoiceType)

End Class
End Namespace
