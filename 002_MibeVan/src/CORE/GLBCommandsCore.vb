' Defines two routed UI commands tied to the Enter and Delete keys. They are built once in the
' shared constructor and exposed through read-only shared properties. The class also implements
' ICommand, but as an instance command it does nothing and never reports itself executable.
Imports System.Windows.Input

Namespace CORE

    Public Class GLBCommandsCore
        Implements ICommand


        ''' <summary>
        ''' Command to indicate the shortcut for the validate function
        ''' </summary>
        Private Shared pvEnterKeyDown As RoutedUICommand
        Public Shared ReadOnly Property EnterKeyDown() As RoutedUICommand
            Get
                Return pvEnterKeyDown
            End Get
        End Property

        Private Shared pvDeleteKeyDown As RoutedUICommand
        Public Shared ReadOnly Property DeleteKeyDown() As RoutedUICommand
            Get
                Return pvDeleteKeyDown
            End Get
        End Property

        ''' <summary>
        ''' Runs before any shared member is read, so both properties already hold their commands
        ''' when first accessed.
        ''' </summary>
        Shared Sub New()
            'Shortcut-Definition
            Dim lEnterKeyDown As New InputGestureCollection
            Dim lDeleteKeyDown As New InputGestureCollection

            ' The gesture has no modifier keys, so Shift+Enter or Ctrl+Enter does not match it.
            lEnterKeyDown.Add(New KeyGesture(Key.Enter, ModifierKeys.None))
            pvEnterKeyDown = New RoutedUICommand("EnterKeyDown", "EnterKeyDown", GetType(GLBCommandsCore), lEnterKeyDown)

            lDeleteKeyDown.Add(New KeyGesture(Key.Delete, ModifierKeys.None))
            pvDeleteKeyDown = New RoutedUICommand("DeleteKeyDown", "DeleteKeyDown", GetType(GLBCommandsCore), lDeleteKeyDown)
        End Sub

#Region "Implementation of ICommand-Interface"


        Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

        Public Sub Execute(parameter As Object) Implements ICommand.Execute
        End Sub

        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            ' Always returns False, so a control bound to an instance stays disabled.
            Return False
        End Function
#End Region


    End Class
End Namespace
