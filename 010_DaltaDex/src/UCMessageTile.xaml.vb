' WPF user control that shows one message with an icon chosen by its type. The message arrives
' through a dependency property. Its change callback hands the new value to the CLR setter, which
' stores it, raises PropertyChanged and picks the icon path. The inner grid uses the control
' itself as data context, so its XAML binds to TMessage and ImageSource.
Imports System.Windows
Imports System.Windows.Controls

Public Class UCMessageTile
  Implements System.ComponentModel.INotifyPropertyChanged

#Region "Dependency Properties"
  ''' <summary>
  ''' The default value is one TMessageType built at registration and shared by every tile that
  ''' never receives its own message.
  ''' </summary>
  Public Shared DepTMessage As DependencyProperty = DependencyProperty.Register("TMessage", GetType(TMessageType), GetType(UCMessageTile), New FrameworkPropertyMetadata(New TMessageType, AddressOf TMessageChanged))

#Region "Callbacks"
  Private Shared Sub TMessageChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
    Dim instance As UCMessageTile = DirectCast(sender, UCMessageTile)
    ' Going through the setter updates the icon and notifications; its SetValue of the same value
    ' does not raise this callback again, since the value has not changed.
    instance.TMessage = DirectCast(e.NewValue, TMessageType)
  End Sub
#End Region

#End Region
  Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
#Region "Private Members"
  Private pvTMessage As TMessageType
  Private pvImageSource As String
#End Region

#Region "Overloads Methods"
  Public Sub New()
    Dim mvLog As String = "?.?"
    ' Dieser Aufruf ist durch den Designer erforderlich.
    mvLog = "1.0"
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    mvLog = "1.1"
    Dim mvIntDummy As Int16 = Constructor()
    If mvIntDummy = 0 Then
      mvLog = "1.2"
      Return
    End If
  End Sub
#End Region

#Region "Private Methods"
  Private Function Constructor() As Int16
    Dim mvLog As String = "?.?"
    mvLog = "1.0"

    ' Only the grid gets this data context, so the control's own DataContext is left for a parent
    ' binding that supplies TMessage.
    Me.GridContent.DataContext = Me
  End Function
#End Region

#Region "Generator Code"
  ''' <summary>
  ''' Creates and fires the PropertyChanged event
  ''' </summary>
  ''' <param name="name">
  ''' Name of the property that was modified. The 'nameof' keyword gets
  ''' resolved to the property's name in the compiler.
  ''' </param>
  Private Sub NotifyPropertyChanged(ByVal name As String)
    RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(name))
  End Sub
#End Region

#Region "ProperyName"
  Public Property TMessage As TMessageType
    Get
      Return DirectCast(GetValue(DepTMessage), TMessageType)
    End Get
    Set(value As TMessageType)
      SetValue(DepTMessage, value)
      pvTMessage = value

      NotifyPropertyChanged(NameOf(TMessage))

      If Not IsNothing(TMessage) Then
        ' Example: a PriceUpdate message selects the price-group icon, ProgramInfo the info icon,
        ' and any other type the generic message icon; a Nothing message keeps the previous path.
        Select Case TMessage.TMessageType
          Case ENUMS.TMessageTypeEnum.PriceUpdate
            ImageSource = "..\Images\actionpricegroup-pricegroup\actionpricegroup-pricegroup_16_16_32.png"
          Case ENUMS.TMessageTypeEnum.ProgramInfo
            ImageSource = "..\Images\actionhelp-info\actionhelp-info_16_16_32.png"
          Case Else
            ImageSource = "..\Images\actionmessage-message\actionmessage-message_16_16_32.png"
        End Select
      End If

    End Set
  End Property

  Public Property ImageSource As String
    Get
      Return pvImageSource
    End Get
    Set(value As String)
      pvImageSource = value
      NotifyPropertyChanged(NameOf(ImageSource))
    End Set
  End Property

#End Region
End Class
