' Dialog that collects a new shopping cart's reference and whether to make it the active cart,
' held as notifying properties on the window itself. Add closes it with DialogResult True, Cancel
' with False, and the entered values stay in the properties.
Option Compare Text

Imports System.ComponentModel
Imports Telerik.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports LyPRP01T
Imports LyINV00T
Imports System.Windows

Public Class WINCreateShoppingCart
    Implements INotifyPropertyChanged

    Private pvShoppingCartReference As String
    Public Property ShoppingCartReference() As String
        Get
            Return pvShoppingCartReference
        End Get
        Set(ByVal value As String)
            pvShoppingCartReference = value
            NotifyPropertyChanged("ShoppingCartReference")
        End Set
    End Property

    Private pvIsSetAsActiveShoppingCart As Boolean
    Public Property IsSetAsActiveShoppingCart() As Boolean
        Get
            Return pvIsSetAsActiveShoppingCart
        End Get
        Set(ByVal value As Boolean)
            pvIsSetAsActiveShoppingCart = value
            NotifyPropertyChanged("IsSetAsActiveShoppingCart")
        End Set
    End Property


    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Sub New()

        ' Dit is vereist voor het ontwerpen.
        InitializeComponent()

        ' The window binds to itself, so XAML bindings read and write ShoppingCartReference and
        ' IsSetAsActiveShoppingCart directly.
        Me.DataContext = Me

    End Sub

    ''' <summary>
    ''' Called through this type, the Nullable(Of Boolean) result of Window.ShowDialog is dropped,
    ''' so the outcome has to be read from DialogResult.
    ''' </summary>
    Overloads Sub ShowDialog()
        MyBase.ShowDialog()
    End Sub

    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)

        If TypeOf sender Is RadButton Then

            Dim zRadButton As RadButton = CType(sender, RadButton)

            ' Buttons are matched by Name, case-insensitively under Option Compare Text; any other
            ' button does nothing.
            Select Case zRadButton.Name

                Case NameOf(RadButtonAdd)
                    Me.DialogResult = True
                    Me.Close()

                Case NameOf(RadButtonCancel)
                    Me.DialogResult = False
                    Me.Close()

            End Select

        End If

    End Sub

End Class
