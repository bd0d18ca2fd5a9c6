Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media


''' <summary>
''' Class EmailValidator.
''' Implements the <see cref="System.Windows.Controls.ValidationRule" />
''' </summary>
''' <seealso cref="System.Windows.Controls.ValidationRule" />
Public Class EmailValidator
    Inherits ValidationRule

    ''' <summary>
    ''' When overridden in a derived class, performs validation checks on a value.
    ''' </summary>
    ''' <param name="value">The value from the binding engine.</param>
    ''' <param name="cultureInfo">The culture to use in this rule.</param>
    ''' <returns>A <see cref="T:System.Windows.Controls.ValidationResult" /> object.</returns>
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As CultureInfo) As ValidationResult
        Dim vStr As String
        ' ToString is called without a check, so a Nothing value raises an exception here instead
        ' of returning a failed result.
        vStr = value.ToString

        Dim isValidEmail As Boolean = Regex.IsMatch(vStr, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
        If Not isValidEmail Then
            Return New ValidationResult(False, "Not a valid email adres")
        End If
        Return New ValidationResult(True, Nothing)
    End Function

End Class

''' <summary>
''' Class NotNullValidator.
''' Implements the <see cref="System.Windows.Controls.ValidationRule" />
''' </summary>
''' <seealso cref="System.Windows.Controls.ValidationRule" />
Public Class NotNullValidator
    Inherits ValidationRule

    ''' <summary>
    ''' When overridden in a derived class, performs validation checks on a value.
    ''' </summary>
    ''' <param name="value">The value from the binding engine.</param>
    ''' <param name="cultureInfo">The culture to use in this rule.</param>
    ''' <returns>A <see cref="T:System.Windows.Controls.ValidationResult" /> object.</returns>
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As CultureInfo) As ValidationResult
        Dim vStr As String
        vStr = value.ToString

        ' The Trim test also rejects text that is only whitespace, so "   " fails just like "".
        If vStr = "" Or vStr = String.Empty Or vStr.Trim = String.Empty Then
            Return New ValidationResult(False, "Cannot be empty")
        End If
        Return New ValidationResult(True, Nothing)
    End Function

End Class

''' <summary>
''' Class NumericValidator.
''' Implements the <see cref="System.Windows.Controls.ValidationRule" />
''' </summary>
''' <seealso cref="System.Windows.Controls.ValidationRule" />
Public Class NumericValidator
    Inherits ValidationRule


    ''' <summary>
    ''' When overridden in a derived class, performs validation checks on a value.
    ''' </summary>
    ''' <param name="value">The value from the binding engine.</param>
    ''' <param name="cultureInfo">The culture to use in this rule.</param>
    ''' <returns>A <see cref="T:System.Windows.Controls.ValidationResult" /> object.</returns>
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As CultureInfo) As ValidationResult
        Dim vStr As String
        vStr = value.ToString

        ' The test runs on the bound object itself, so a value that is already numeric passes as
        ' well as numeric text.
        If Not IsNumeric(value) Then
            Return New ValidationResult(False, "Must be numeric")
        End If
        Return New ValidationResult(True, Nothing)
    End Function

End Class

''' <summary>
''' Class PassWordBoxAssistant.
''' Implements the <see cref="System.Windows.DependencyObject" />
''' </summary>
''' <seealso cref="System.Windows.DependencyObject" />
Public Class PassWordBoxAssistant
    Inherits DependencyObject

    ''' <summary>
    ''' The bound password property path
    ''' </summary>
    Public Shared ReadOnly BoundPassWordProperty As DependencyProperty =
        DependencyProperty.RegisterAttached(
            "BoundPassword",
            GetType(String),
            GetType(PassWordBoxAssistant),
            New PropertyMetadata(String.Empty, AddressOf OnBoundPasswordChanged))

    ''' <summary>
    ''' The bind password property path
    ''' </summary>
    Public Shared ReadOnly BindPasswordProperty As DependencyProperty =
        DependencyProperty.RegisterAttached(
            "BindPassword",
            GetType(Boolean),
            GetType(PassWordBoxAssistant),
            New PropertyMetadata(False, AddressOf OnBindPasswordChanged))

    ''' <summary>
    ''' The updating password property path
    ''' </summary>
    Public Shared ReadOnly UpdatingPasswordProperty As DependencyProperty =
        DependencyProperty.RegisterAttached(
            "UpdatingPassword",
            GetType(Boolean),
            GetType(PassWordBoxAssistant),
            New PropertyMetadata(False))

    ''' <summary>
    ''' Sets the bound password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <param name="value">if set to <c>true</c> [value].</param>
    Public Shared Sub SetBoundPassword(ByVal element As DependencyObject, ByVal value As String)
        ' The value is stored as the attached BoundPassword on any DependencyObject, not only on a
        ' PasswordBox.
        element.SetValue(BoundPassWordProperty, value)
    End Sub

    ''' <summary>
    ''' Gets the bound password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <returns>System.String.</returns>
    Public Shared Function GetBoundPassword(ByVal element As DependencyObject) As String
        Return element.GetValue(BoundPassWordProperty)
    End Function

    ''' <summary>
    ''' Called when [bound password changed].
    ''' </summary>
    ''' <param name="dp">The dp.</param>
    ''' <param name="e">The <see cref="DependencyPropertyChangedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub OnBoundPasswordChanged(ByVal dp As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        ' Using PasswordBox that is declared in Xaml  
        If TypeOf dp Is PasswordBox Then
            ' This narrowing assignment relies on the TypeOf test above.
            Dim passwordBox As PasswordBox = dp

            ' only handle this event when the property is attached to a PasswordBox  
            ' and when the BindPassword attached property has been set to True  
            If PassWordBoxAssistant.GetBindPassword(passwordBox) Then
                ' The box's text is replaced only when BindPassword is True on the same box.
                passwordBox.Password = e.NewValue.ToString

            End If
        End If
    End Sub


#Region "Binding password"

    ''' <summary>
    ''' Sets the bind password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <param name="value">if set to <c>true</c> [value].</param>
    Public Shared Sub SetBindPassword(ByVal element As UIElement, ByVal value As Boolean)
        element.SetValue(BindPasswordProperty, value)
    End Sub

    ''' <summary>
    ''' Gets the bind password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <returns>System.Boolean.</returns>
    Public Shared Function GetBindPassword(ByVal element As UIElement) As Boolean
        Return element.GetValue(BindPasswordProperty)
    End Function

    ''' <summary>
    ''' Called when [bind password changed].
    ''' </summary>
    ''' <param name="dp">The dp.</param>
    ''' <param name="e">The <see cref="DependencyPropertyChangedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub OnBindPasswordChanged(ByVal dp As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Try


            ' when the BindPassword attached property is set on a PasswordBox,  
            ' start listening to its PasswordChanged event  

            If TypeOf dp Is PasswordBox Then
                Dim passwordBox As PasswordBox = dp
                ' The old handler is removed before any new one is added. Setting True twice
                ' therefore never leaves two subscriptions, and going from True to False stops the
                ' updates.
                If Not e.OldValue Is Nothing Then
                    Dim OldVal As Boolean
                    ' Values are read through ToString and TryParse, so anything that does not
                    ' parse as a Boolean adds or removes nothing.
                    If Boolean.TryParse(e.OldValue.ToString, OldVal) Then
                        If OldVal = True Then
                            RemoveHandler passwordBox.PasswordChanged, AddressOf HandlesPasswordchanged
                        End If
                    End If
                End If
                If Not e.NewValue Is Nothing Then
                    Dim newVal As Boolean
                    If Boolean.TryParse(e.NewValue.ToString, newVal) Then
                        If newVal = True Then
                            AddHandler passwordBox.PasswordChanged, AddressOf HandlesPasswordchanged
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Dim mm = ex
        End Try
    End Sub

    ''' <summary>
    ''' Handleses the passwordchanged.
    ''' </summary>
    ''' <param name="sender">The sender.</param>
    ''' <param name="e">The <see cref="System.Windows.RoutedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub HandlesPasswordchanged(sender As Object, e As RoutedEventArgs)
        If TypeOf sender Is PasswordBox Then
            Dim passwordBox As PasswordBox = sender

            ' UpdatingPassword is True only while the box's own text is being written back to
            ' BoundPassword. Code reading the flag can tell that this write came from the box.
            SetUpdatingPassword(passwordBox, True)
            ' Each keystroke copies the full current text into BoundPassword, so any binding on it
            ' follows the box.
            SetBoundPassword(passwordBox, passwordBox.Password)
            SetUpdatingPassword(passwordBox, False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sets the updating password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <param name="value">if set to <c>true</c> [value].</param>
    Public Shared Sub SetUpdatingPassword(ByVal element As UIElement, ByVal value As Boolean)
        element.SetValue(UpdatingPasswordProperty, value)
    End Sub

    ''' <summary>
    ''' Gets the updating password.
    ''' </summary>
    ''' <param name="element">The element.</param>
    ''' <returns>System.Boolean.</returns>
    Public Shared Function GetUpdatingPassword(ByVal element As UIElement) As Boolean
        Return element.GetValue(UpdatingPasswordProperty)
    End Function
End Class


''' <summary>
''' Class PassWordValidator.
''' Implements the <see cref="System.Windows.FrameworkElement" />
''' </summary>
''' <seealso cref="System.Windows.FrameworkElement" />
Public Class PassWordValidator
    Inherits FrameworkElement

    ''' <summary>
    ''' Gets or sets the box1.
    ''' </summary>
    ''' <value>The box1.</value>
    Public Property Box1 As PasswordBox
        Get
            Return GetValue(Box1Property)

        End Get
        Set(value As PasswordBox)
            SetValue(Box1Property, value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the box2.
    ''' </summary>
    ''' <value>The box2.</value>
    Public Property Box2 As PasswordBox
        Get
            Return GetValue(Box2Property)

        End Get
        Set(value As PasswordBox)
            SetValue(Box2Property, value)
        End Set
    End Property


    ' Using a DependencyProperty as the backing store for Box1.  This enables animation, styling, binding, etc...  
    ''' <summary>
    ''' The box1 property
    ''' </summary>
    Public Shared Box1Property As DependencyProperty = DependencyProperty.Register("Box1", GetType(PasswordBox),
        GetType(PassWordValidator), New PropertyMetadata(Nothing, AddressOf Box1Changed))

    ' Using a DependencyProperty as the backing store for Box2.  This enables animation, styling, binding, etc...  
    ''' <summary>
    ''' The box2 property
    ''' </summary>
    Public Shared Box2Property As DependencyProperty = DependencyProperty.Register("Box2", GetType(PasswordBox),
        GetType(PassWordValidator), New PropertyMetadata(Nothing, AddressOf Box2Changed))

    ''' <summary>
    ''' Passes the wo validator object.
    ''' </summary>
    Shared PvObject As PassWordValidator

    ''' <summary>
    ''' Box1s the changed.
    ''' </summary>
    ''' <param name="d">The d.</param>
    ''' <param name="e">The <see cref="DependencyPropertyChangedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub Box1Changed(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        ' PvObject holds the validator whose Box1 or Box2 was set most recently. All the shared
        ' handlers below read the boxes from that one instance, whichever box raised the event.
        PvObject = CType(d, PassWordValidator)
        PvObject.PropertyChanged()
        ' Box1 only gets the emptiness check. The match check runs when Box2 loses focus.
        AddHandler PvObject.Box1.PasswordChanged, AddressOf PassWordChanged
    End Sub

    ''' <summary>
    ''' Box2s the changed.
    ''' </summary>
    ''' <param name="d">The d.</param>
    ''' <param name="e">The <see cref="DependencyPropertyChangedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub Box2Changed(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim propertyValidatorX As PassWordValidator

        propertyValidatorX = CType(d, PassWordValidator)

        PvObject = propertyValidatorX
        PvObject.PropertyChanged()
        ' Mismatch is checked only on LostFocus. This way the confirmation box is not marked red
        ' while the user is still typing it.
        AddHandler PvObject.Box2.LostFocus, AddressOf PassWordBoxLostFocus
        AddHandler PvObject.Box2.PasswordChanged, AddressOf PassWordChanged
    End Sub

    ''' <summary>
    ''' Passes the word changed.
    ''' </summary>
    ''' <param name="sender">The sender.</param>
    ''' <param name="e">The <see cref="System.Windows.RoutedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub PassWordChanged(sender As Object, e As RoutedEventArgs)
        If Not PvObject.Box1 Is Nothing Then
            ' An empty or whitespace-only password marks the box red. Any other text clears the
            ' border by setting no brush.
            If PvObject.Box1.Password = String.Empty OrElse PvObject.Box1.Password.Trim = String.Empty Then
                PvObject.Box1.BorderBrush = New SolidColorBrush(Colors.Red)
            Else
                PvObject.Box1.BorderBrush = Nothing
            End If
        End If

        ' Both boxes are rechecked on every change to either one, so each border always reflects
        ' its own current text.
        If Not PvObject.Box2 Is Nothing Then
            If PvObject.Box2.Password = String.Empty OrElse PvObject.Box2.Password.Trim = String.Empty Then
                PvObject.Box2.BorderBrush = New SolidColorBrush(Colors.Red)
            Else
                PvObject.Box2.BorderBrush = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Properties the changed.
    ''' </summary>
    Private Sub PropertyChanged()
    End Sub

    ''' <summary>
    ''' Passes the word box lost focus.
    ''' </summary>
    ''' <param name="sender">The sender.</param>
    ''' <param name="e">The <see cref="System.Windows.RoutedEventArgs" /> instance containing the event data.</param>
    Private Shared Sub PassWordBoxLostFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' A mismatch always marks Box2 red. On a match Box2 takes Box1's border, so two empty
        ' matching boxes both stay red. For example, "" and "" give red, and "abc" and "abc" give
        ' no brush.
        If Not (PvObject.Box1.Password = PvObject.Box2.Password) Then
            PvObject.Box2.BorderBrush = New SolidColorBrush(Colors.Red)
        Else
            PvObject.Box2.BorderBrush = PvObject.Box1.BorderBrush
        End If
    End Sub

End Class

''' <summary>
''' Class StringRangeValidationRule.
''' Implements the <see cref="System.Windows.Controls.ValidationRule" />
''' </summary>
''' <seealso cref="System.Windows.Controls.ValidationRule" />
Public Class StringRangeValidationRule
    Inherits ValidationRule

    ''' <summary>
    ''' The p v minimum length
    ''' </summary>
    Private pvMinLength As Integer = -1
    ''' <summary>
    ''' The p v maximum length
    ''' </summary>
    Private pvMaxLength As Integer = -1
    ''' <summary>
    ''' The p v error message
    ''' </summary>
    Private pvErrorMessage As String = String.Empty

    ''' <summary>
    ''' Gets or sets the length of the minimum.
    ''' </summary>
    ''' <value>The length of the minimum.</value>
    Public Property MinLength() As Integer
        Get
            Return Me.pvMinLength
        End Get
        Set(value As Integer)
            Me.pvMinLength = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the length of the maximum.
    ''' </summary>
    ''' <value>The length of the maximum.</value>
    Public Property MaxLength() As Integer
        Get
            Return Me.pvMaxLength
        End Get
        Set(value As Integer)
            Me.pvMaxLength = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the error message.
    ''' </summary>
    ''' <value>The error message.</value>
    Public Property ErrorMessage() As String
        Get
            Return Me.pvErrorMessage
        End Get
        Set(value As String)
            Me.pvErrorMessage = value
        End Set
    End Property

    ''' <summary>
    ''' When overridden in a derived class, performs validation checks on a value.
    ''' </summary>
    ''' <param name="value">The value from the binding engine.</param>
    ''' <param name="cultureInfo">The culture to use in this rule.</param>
    ''' <returns>A <see cref="T:System.Windows.Controls.ValidationResult" /> object.</returns>
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As CultureInfo) As System.Windows.Controls.ValidationResult
        Dim result As ValidationResult
        Dim vValue As String = String.Empty
        result = New ValidationResult(True, Nothing)

        ' A Nothing value counts as an empty string, so it fails only when MinLength is above 0.
        If value IsNot Nothing Then vValue = value.ToString()

        ' The default MinLength of -1 never triggers, because lengths start at 0. A MaxLength of 0
        ' or less turns the upper limit off. With MinLength 3 and MaxLength 10, "ab" (2) and an
        ' 11-character text fail, while 3 to 10 characters pass.
        If vValue.Length < Me.MinLength Or (Me.MaxLength > 0 And
         vValue.Length > Me.MaxLength) Then
            result = New ValidationResult(False, Me.ErrorMessage)
        End If

        Return result
    End Function
End Class
