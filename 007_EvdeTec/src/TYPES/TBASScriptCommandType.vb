' Defines the base for script commands. A subclass supplies Fill, Execute, GetSyntax and
' GetCommandLine, while the base turns raw argument strings into name/value parameters. Parse
' splits each part at the first "=", collects the parameters that parse successfully, then calls
' Fill so the subclass can take its values from Parameters and Variables. ParseVariable expands
' variable and line-break tokens in text. Events announce parsing, execution and messages, and the
' protected On methods let subclasses raise them.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace TYPES
    Public MustInherit Class TBASScriptCommandType
        Public MustOverride Function Fill() As GLBReturnCode
        Public MustOverride Function Execute() As GLBReturnCode
        Public MustOverride Function GetSyntax(ByRef pSyntax As String) As GLBReturnCode
        Public MustOverride Function GetCommandLine(ByRef pCommandLine As String) As GLBReturnCode

        'EVENTS
        Public Event CommandExecuteStart()
        Public Event CommandExecuteFinished(ByVal pGLBReturnCode As GLBReturnCode)
        Public Event CommandParseStart()
        Public Event CommandParseFinished()
        Public Event Notify(ByVal pMessage As String)

        Public Property Parameters As Collection(Of TBASScriptParametersType)
        Public Property Variables As TBASScriptVariableCollObsType

        Public Sub New()
            Me.Parameters = New Collection(Of TBASScriptParametersType)
            Me.Variables = New TBASScriptVariableCollObsType
        End Sub
        Public Sub New(ByVal pVariables As TBASScriptVariableCollObsType)
            Me.Parameters = New Collection(Of TBASScriptParametersType)
            Me.Variables = pVariables
        End Sub

        Public Function Parse(ByRef pParts As String()) As GLBReturnCode
            Dim RC As GLBReturnCode = New GLBReturnCode
            Dim Parameter As TBASScriptParametersType
            Dim Parts As String()

            'Raise CommandParseStart Event
            RaiseEvent CommandParseStart()

            'Parse Commmand Parameters
            For Each Part As String In pParts
                Parameter = New TBASScriptParametersType
                ' The limit of 2 keeps any later "=" signs in the value, so "text=a=b" gives name
                ' "text" and value "a=b".
                Parts = Split(Part, "=", 2)
                RC = Parameter.Parse(Parts)

                ' A part whose parse fails is skipped, and RC keeps the code of the last part
                ' processed.
                If RC.ReturnCode = 0 Then
                    Me.Parameters.Add(Parameter)
                End If
            Next

            'Fill reference Variables
            If RC.ReturnCode = 0 Then
                RC = Me.Fill()
            End If

            'Raise CommandParseFinished Event
            RaiseEvent CommandParseFinished()

            Return RC
        End Function
        ''' <summary>
        ''' Uses the collection passed in, not the Variables property, and returns an empty string
        ''' for empty input.
        ''' </summary>
        Public Function ParseVariable(ByVal pToParse As String, ByVal pVariables As TBASScriptVariableCollObsType) As String
            Dim ReplaceText As String = String.Empty

            If Not pToParse = String.Empty Then
                ReplaceText = pToParse

                'Replace variables [@xyz]
                For Each TVariable As TBASScriptVariableType In pVariables
                    ' Variables are replaced before the line-break tokens, so a value that holds
                    ' "[$LF]" is expanded too; with Name "user" and Value "Bob", "Hi [@user]"
                    ' becomes "Hi Bob".
                    ReplaceText = ReplaceText.Replace(String.Format("[@{0}]", TVariable.Name), TVariable.Value)
                Next

                'Replace [$CR]
                ReplaceText = ReplaceText.Replace("[$CR]", vbCr)

                'Replace [$LF]
                ReplaceText = ReplaceText.Replace("[$LF]", vbLf)

                'Replace [$CRLF]
                ReplaceText = ReplaceText.Replace("[$CRLF]", vbCrLf)
            End If

            Return ReplaceText
        End Function

        ''' <summary>
        ''' Derived classes cannot raise the base events themselves, so they call these methods;
        ''' Parse raises its own events directly.
        ''' </summary>
        Protected Overridable Sub OnCommandExecuteStart()
            'Raise CommandExecuteStart Event
            RaiseEvent CommandExecuteStart()
        End Sub
        Protected Overridable Sub OnCommandExecuteFinished(ByVal pGLBReturnCode As GLBReturnCode)
            'Raise CommandExecuteFinished Event
            RaiseEvent CommandExecuteFinished(pGLBReturnCode)
        End Sub
        Protected Overridable Sub OnCommandParseStart()
            'Raise CommandParseStart Event
            RaiseEvent CommandParseStart()
        End Sub
        Protected Overridable Sub OnCommandParseFinished()
            'Raise CommandParseFinished Event
            RaiseEvent CommandParseFinished()
        End Sub
        Protected Overridable Sub OnNotify(ByVal pMessage As String)
            'Raise Notify Event
            RaiseEvent Notify(pMessage)
        End Sub
    End Class
End Namespace
