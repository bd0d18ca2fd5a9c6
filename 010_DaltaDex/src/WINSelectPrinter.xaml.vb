' Option Compare Text makes the button-name matching case-insensitive. The class is a
' printer-selection dialog that binds to itself, with PropertyChanged refreshing the XAML for each
' setter. Setting PrinterName also recomputes HasSelectedPrinterName. The OK and Cancel buttons
' set DialogResult and close, and the caller then reads PrinterName and SetAsDefaultPrinter.
Option Compare Text

Imports System.Windows

''' <summary>
''' Interaction logic for WINSelectPrinter.xaml
''' </summary>
Partial Public Class WINSelectPrinter
    Inherits Telerik.Windows.Controls.RadWindow
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' It is normally derived from PrinterName's setter, but it stays publicly settable and can be
    ''' changed independently.
    ''' </summary>
    Public Property HasSelectedPrinterName As Boolean
        Get
            Return pvHasSelectedPrinterName
        End Get
        Set(ByVal value As Boolean)
            pvHasSelectedPrinterName = value
            NotifyPropertyChanged("HasSelectedPrinterName")
        End Set
    End Property
    Private pvHasSelectedPrinterName As Boolean


    Public Property PrinterName As String
        Get
            Return pvPrinterName
        End Get
        Set(ByVal value As String)
            pvPrinterName = value
            NotifyPropertyChanged("PrinterName")

            ' For example, "Printer1" gives True, while Nothing, "" or "   " give False, because
            ' the name is trimmed before the comparison.
            If Not Me.PrinterName Is Nothing AndAlso Not Me.PrinterName.Trim = String.Empty Then
                Me.HasSelectedPrinterName = True
            Else
                Me.HasSelectedPrinterName = False
            End If

        End Set
    End Property
    Private pvPrinterName As String


    ''' <summary>
    ''' The window only stores this flag and notifies bindings; nothing in this class acts on it.
    ''' </summary>
    Public Property SetAsDefaultPrinter As Boolean
        Get
            Return pvSetAsDefaultPrinter
        End Get
        Set(ByVal value As Boolean)
            pvSetAsDefaultPrinter = value
            NotifyPropertyChanged("SetAsDefaultPrinter")
        End Set
    End Property
    Private pvSetAsDefaultPrinter As Boolean


    Public Sub New()
        ' Unlike the license window, InitializeComponent runs here before DataContext is assigned.
        Me.InitializeComponent()
        Me.Constructor()
    End Sub
    Private Sub Constructor()
        Me.DataContext = Me
    End Sub

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Shadows hides the base ShowDialog, so this version runs only through a
    ''' WINSelectPrinter-typed reference.
    ''' </summary>
    Public Shadows Sub ShowDialog()
        MyBase.ShowDialog()
    End Sub

    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim Version As String = "?.?"
        Dim rbSender As Telerik.Windows.Controls.RadButton = Nothing

        Version = "1.0"
        If TypeOf (sender) Is Telerik.Windows.Controls.RadButton Then
            Version = "1.1"

            rbSender = CType(sender, Telerik.Windows.Controls.RadButton)
            ' OK sets DialogResult True and Cancel sets it False, and each then closes the window
            ' explicitly.
            Select Case rbSender.Name
                Case Is = "RadButtonOk"

                    Version = "1.3"
                    Me.DialogResult = True
                    Me.Close()

                Case Is = "RadButtonCancel"
                    Version = "2.0"

                    Me.DialogResult = False
                    Me.Close()
            End Select
        End If
    End Sub

End Class
