' Event data carrying a processing notification kind, a message text and an image source.
Imports System.Windows.Media
Imports EvdeTec.ENUMS
Namespace TYPES
Public Class TBASProcessingNotificationChangedEventArgs
    Public Property ProcessingNotificationType As TBASProcessingNotificationTypeEnum
    Public Property Message As String
    Public Property ImageSource As ImageSource
End Class
End Namespace
