' Holds one device record with scanner file, relation, printer flag and user fields, built on
' WellaVan.GLBTypeBase. Each property setter stores its backing field and then raises
' NotifyPropertyChanged with the property's own name. The setters do not compare old and new
' values, so listeners are notified on every assignment, including ones that leave the value
' unchanged.
Namespace TYPES
Public Class DeviceType
   Inherits WellaVan.GLBTypeBase

#Region "Private Vars"
   Private pvScannerRightFile As String
   Private pvRelationId As Int64
   Private pvUsePrinter As Boolean
   Private pvUserId As Int64
   Private pvUserName As String
#End Region

#Region "Constructor"
   Public Sub New()

   End Sub
#End Region

#Region "Public Properties"
   Public Property ScannerRightFile() As String
      Get
         Return pvScannerRightFile
      End Get
      Set(ByVal value As String)
         pvScannerRightFile = value
         NotifyPropertyChanged("ScannerRightFile")
      End Set
   End Property
   Public Property RelationId() As Int64
      Get
         Return pvRelationId
      End Get
      Set(ByVal value As Int64)
         pvRelationId = value
         NotifyPropertyChanged("RelationId")
      End Set
   End Property
   Public Property UsePrinter() As Boolean
      Get
         Return pvUsePrinter
      End Get
      Set(ByVal value As Boolean)
         pvUsePrinter = value
         NotifyPropertyChanged("UsePrinter")
      End Set
   End Property
   Public Property UserId() As Int64
      Get
         Return pvUserId
      End Get
      Set(ByVal value As Int64)
         pvUserId = value
         NotifyPropertyChanged("UserId")
      End Set
   End Property
   Public Property UserName() As String
      Get
         Return pvUserName
      End Get
      Set(ByVal value As String)
         pvUserName = value
         NotifyPropertyChanged("UserName")
      End Set
   End Property

   ''' <summary>
   ''' Resets through the property setters rather than the backing fields, so each of the five
   ''' resets also raises its change notification. Strings go to String.Empty rather than Nothing,
   ''' and both ids go to 0.
   ''' </summary>
   Public Overrides Sub Clear()
      ScannerRightFile = String.Empty
      RelationId = 0
      UsePrinter = False
      UserId = 0
      UserName = String.Empty
   End Sub


#End Region

End Class
End Namespace
