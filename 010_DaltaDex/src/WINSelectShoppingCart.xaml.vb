' Dialog for choosing which shopping cart to activate: a new one named by a typed reference, or an
' existing one picked from a list. The two mode flags are kept mutually exclusive, since setting
' either to True sets the other to False. The mode, reference and selected-cart setters each
' overwrite IsValidToActivateShoppingCart, so its value comes from whichever of them ran last. The
' window is its own DataContext; OK, or Enter in the name box, closes with DialogResult True and
' Cancel with False, leaving the choice in the properties.
Option Compare Text

Imports System.ComponentModel
Imports Telerik.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports LyPRP01T
Imports LyINV00T
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class WINSelectShoppingCart
    Implements INotifyPropertyChanged

    Private pvIsActivateExistingShoppingCart As Boolean
    Public Property IsActivateExistingShoppingCart() As Boolean
        Get
            Return pvIsActivateExistingShoppingCart
        End Get
        Set(ByVal value As Boolean)
            pvIsActivateExistingShoppingCart = value
            NotifyPropertyChanged("IsActivateExistingShoppingCart")
            ' Only a True assignment has side effects: it clears new-cart mode through that
            ' setter, which does nothing more when given False, so the two setters never recurse.
            ' Validity then follows the selection, e.g. switching to existing mode with no cart
            ' chosen gives False even if a reference was typed.
            If IsActivateExistingShoppingCart Then
                IsActivateNewShoppingCart = False
                If Me.TShoppingCart Is Nothing Then
                    IsValidToActivateShoppingCart = False
                Else
                    IsValidToActivateShoppingCart = True
                End If
            End If
        End Set
    End Property

    Private pvIsActivateNewShoppingCart As Boolean
    Public Property IsActivateNewShoppingCart() As Boolean
        Get
            Return pvIsActivateNewShoppingCart
        End Get
        Set(ByVal value As Boolean)
            pvIsActivateNewShoppingCart = value
            NotifyPropertyChanged("IsActivateNewShoppingCart")
            ' Mirror of the existing-mode setter: clears that mode, then validity depends only on
            ' the reference, so "  " or Nothing gives False and "Cart1" gives True.
            If IsActivateNewShoppingCart Then
                IsActivateExistingShoppingCart = False
                If String.IsNullOrWhiteSpace(Me.ShoppingCartReference) Then
                    IsValidToActivateShoppingCart = False
                Else
                    IsValidToActivateShoppingCart = True
                End If
            End If
        End Set
    End Property

    Private pvIsValidToActivateShoppingCart As Boolean
    Public Property IsValidToActivateShoppingCart() As Boolean
        Get
            Return pvIsValidToActivateShoppingCart
        End Get
        Set(ByVal value As Boolean)
            pvIsValidToActivateShoppingCart = value
            NotifyPropertyChanged("IsValidToActivateShoppingCart")
        End Set
    End Property

    Private pvShoppingCartReference As String
    Public Property ShoppingCartReference() As String
        Get
            Return pvShoppingCartReference
        End Get
        Set(ByVal value As String)
            pvShoppingCartReference = value
            NotifyPropertyChanged("ShoppingCartReference")
            ' Validity is set from the text alone, whatever the mode: in existing mode with a cart
            ' selected, typing "A" keeps it True but clearing the box sets it False.
            If Not String.IsNullOrWhiteSpace(Me.ShoppingCartReference) Then
                IsValidToActivateShoppingCart = True
            Else
                IsValidToActivateShoppingCart = False
            End If
        End Set
    End Property

    Private pvTShoppingCartCollObs As TShoppingCartCollObsType
    Public Property TShoppingCartCollObs() As TShoppingCartCollObsType
        Get
            Return pvTShoppingCartCollObs
        End Get
        Set(ByVal value As TShoppingCartCollObsType)
            pvTShoppingCartCollObs = value
            NotifyPropertyChanged("TShoppingCartCollObs")
            ' The value must not be Nothing, since Count is read on it. Only one flag is set True
            ' here and its setter clears the partner, so exactly one of the pair ends True; e.g.
            ' three carts give IsNotEmpty True and IsEmpty False.
            If Me.TShoppingCartCollObs.Count = 0 Then
                IsEmptyTShoppingCartCollObs = True
            Else
                IsNotEmptyTShoppingCartCollObs = True
            End If
        End Set
    End Property

    Private pvTShoppingCart As TShoppingCartType
    Public Property TShoppingCart() As TShoppingCartType
        Get
            Return pvTShoppingCart
        End Get
        Set(ByVal value As TShoppingCartType)
            pvTShoppingCart = value
            NotifyPropertyChanged("TShoppingCart")
            ' A selected cart counts as valid only in existing mode; picking a cart while new mode
            ' is on sets validity False, even when a non-blank reference was typed.
            If Me.TShoppingCart IsNot Nothing AndAlso Me.IsActivateExistingShoppingCart Then
                IsValidToActivateShoppingCart = True
            Else
                IsValidToActivateShoppingCart = False
            End If
        End Set
    End Property

    Private pvIsEmptyTShoppingCartCollObs As Boolean
    Public Property IsEmptyTShoppingCartCollObs() As Boolean
        Get
            Return pvIsEmptyTShoppingCartCollObs
        End Get
        Set(ByVal value As Boolean)

            pvIsEmptyTShoppingCartCollObs = value
            NotifyPropertyChanged("IsEmptyTShoppingCartCollObs")

            If IsEmptyTShoppingCartCollObs = True Then
                Me.IsNotEmptyTShoppingCartCollObs = False
            End If

        End Set
    End Property

    Private pvIsNotEmptyTShoppingCartCollObs As Boolean
    Public Property IsNotEmptyTShoppingCartCollObs() As Boolean
        Get
            Return pvIsNotEmptyTShoppingCartCollObs
        End Get
        Set(ByVal value As Boolean)

            pvIsNotEmptyTShoppingCartCollObs = value
            NotifyPropertyChanged("IsNotEmptyTShoppingCartCollObs")

            If IsNotEmptyTShoppingCartCollObs = True Then
                Me.IsEmptyTShoppingCartCollObs = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Setters notify without comparing to the old value, and linked setters cascade: setting
    ''' IsActivateNewShoppingCart True raises notifications for it, IsActivateExistingShoppingCart
    ''' and IsValidToActivateShoppingCart, in that order.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Public Sub New()

        ' Dit is vereist voor het ontwerpen.
        InitializeComponent()

        Constructor()

    End Sub

    ''' <summary>
    ''' New-cart mode is set first, so RadioButtonNew (bound to it) starts checked. An empty
    ''' reference then leaves validity False. DataContext is assigned last so bindings read these
    ''' initial values.
    ''' </summary>
    Private Sub Constructor()

        IsActivateNewShoppingCart = True
        Me.ShoppingCartReference = String.Empty

        Me.DataContext = Me

    End Sub

    ''' <summary>
    ''' Hides the base ShowDialog as a Sub, so when called through this type the result is dropped
    ''' and DialogResult holds the outcome.
    ''' </summary>
    Overloads Sub ShowDialog()
        MyBase.ShowDialog()
    End Sub

    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)

        Dim zCounter = "?.?"

        zCounter = "1.0"

        If TypeOf sender Is RadButton Then

            zCounter = "1.1"

            Dim zRadButton As RadButton = CType(sender, RadButton)

            ' Buttons are told apart by Name, case-insensitively under Option Compare Text; other
            ' names leave the dialog open.
            Select Case zRadButton.Name

                Case NameOf(RadButtonOk)
                    zCounter = "1.3"
                    Me.DialogResult = True
                    Me.Close()

                Case NameOf(RadButtonCancel)
                    zCounter = "2.0"
                    Me.DialogResult = False
                    Me.Close()

            End Select
             
        End If

    End Sub

    Private Sub RadWatermarkTextBox_KeyDown(sender As Object, e As KeyEventArgs)

        Dim zCounter = "?.?"

        zCounter = "1.0"

        If TypeOf sender Is RadWatermarkTextBox Then

            zCounter = "1.1"

            Dim zRadWatetmarkTextBox As RadWatermarkTextBox = CType(sender, RadWatermarkTextBox)

            Select Case zRadWatetmarkTextBox.Name

                Case NameOf(RadWatermarkTextBoxNewShoppingCartName)
                    zCounter = "1.2"
                    'enter key pressed = Select Child Event
                    If e.Key = Key.Enter And Not String.IsNullOrWhiteSpace(Me.ShoppingCartReference) Then
                        zCounter = "1.3"
                        Me.DialogResult = True
                        Me.Close()

                    End If

            End Select

        End If

    End Sub

    ''' <summary>
    ''' The radio buttons are bound to the mode properties; checking one also moves focus to its
    ''' input.
    ''' </summary>
    Private Sub RadioButton_Checked(sender As Object, e As RoutedEventArgs)

        Dim zCounter = "?.?"

        zCounter = "1.0"

        If TypeOf sender Is RadioButton Then

            zCounter = "1.1"

            Dim zRadioButton As RadioButton = CType(sender, RadioButton)

            Select Case zRadioButton.Name

                Case NameOf(RadioButtonNew)
                    zCounter = "1.3"
                    RadWatermarkTextBoxNewShoppingCartName.Focus()

                Case NameOf(RadioButtonExisting)
                    zCounter = "1.4"
                    RadComboBoxExistingShoppingCarts.Focus()

            End Select

        End If

    End Sub

    Private Sub RadComboBox_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)

        Dim zCounter = "?.?"

        zCounter = "1.0"

        If TypeOf sender Is RadComboBox Then

            zCounter = "1.1"

            Dim zRadComboBox As RadComboBox = CType(sender, RadComboBox)

            Select Case zRadComboBox.Name

                Case NameOf(RadComboBoxExistingShoppingCarts)
                    zCounter = "1.3"
                    ' Pressing on the list switches to existing mode, which clears new mode and
                    ' recomputes validity from TShoppingCart, so validity stays False until a cart
                    ' is selected.
                    Me.IsActivateExistingShoppingCart = True


            End Select

        End If

    End Sub


End Class
