' Shows a message box as a script command and can store the button the user pressed in a script
' variable. Fill reads TITLE, MESSAGE, BUTTONS and RESULTVARIABLE from the parameters. Execute
' expands variables in the title and message before calling MsgBox. GetCommandLine writes the
' settings back as |@|-separated NAME=value pairs.
Imports WellaVan
Imports System.Windows

Namespace TYPES

    Public Class TBASScriptCommandMessageBoxType

        Inherits TBASScriptCommandType

#Region " Declarations "

        Public Property Title As String
        Public Property Message As String
        ''' <summary>
        ''' Defaults to OkOnly, whose value is 0, so GetCommandLine leaves it out.
        ''' </summary>
        Public Property Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly
        Public Property Result As MsgBoxResult
        ''' <summary>
        ''' Holds the variable object itself rather than its name; Execute writes Result into its
        ''' Value.
        ''' </summary>
        Public Property ResultVariable As TBASScriptVariableType
#End Region

#Region " Constructors "
#End Region

#Region " Overrides "

        'Overrides
        Public Overrides Function Fill() As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            For Each Param In Parameters
                Select Case Param.Name

                    Case "TITLE"
                        Title = Param.Value

                    Case "MESSAGE"
                        Message = Param.Value

                    Case "BUTTONS"
                        ' GetCommandLine writes the style by name (YesNo); a number is read as well.
                        Buttons = [Enum].Parse(GetType(MsgBoxStyle), Param.Value, True)

                    Case "RESULTVARIABLE"
                        ' Looked up once here, so the named variable must already be in Variables
                        ' when Fill runs, not only when Execute runs.
                        ResultVariable = Variables.GetVariableByName(Param.Value)

                End Select
            Next

            Return vReturnCode
        End Function

        Public Overrides Function Execute() As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode
            Dim sMessage As String
            Dim sTitle As String

            OnCommandExecuteStart()

            sTitle = ParseVariable(Title, Variables)
            sMessage = ParseVariable(Message, Variables)

            ' MsgBox waits until the user closes the box, and Result keeps the pressed button
            ' after the run.
            Result = MsgBox(sMessage, Buttons, sTitle)

            If ResultVariable IsNot Nothing Then
                ResultVariable.Value = Result
            End If

            OnCommandExecuteFinished(vReturnCode)

            Return vReturnCode
        End Function

        Public Overrides Function GetSyntax(ByRef pSyntax As String) As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            pSyntax = "MSGBOX|@|TITLE=<TitleText>|@|MESSAGE=<MessageText>|@|BUTTONS=<MsgBoxStyle>|@|RESULTVARIABLE=<VariableName>"

            Return vReturnCode
        End Function

        Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            pCommandLine += "MSGBOX|@|"
            If Title <> String.Empty Then pCommandLine += $"TITLE={Title}|@|"
            If Message <> String.Empty Then pCommandLine += $"MESSAGE={Message}|@|"

            ' OkOnly equals 0, so the default style is omitted, and Fill then keeps its OkOnly
            ' default.
            If Buttons <> 0 Then pCommandLine += $"BUTTONS={Buttons}|@|"

            ' Only the variable's name is written, so reading the line back relies on the name
            ' lookup in Fill.
            If ResultVariable IsNot Nothing AndAlso ResultVariable.Name <> "" Then pCommandLine += $"RESULTVARIABLE={ResultVariable.Name}|@|"

            If pCommandLine.EndsWith("|@|") Then
                pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
            End If

            Return vReturnCode
        End Function

#End Region

    End Class

End Namespace
