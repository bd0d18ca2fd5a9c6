Imports System.IO
Imports System.Windows.Input
Imports Telerik.Windows.Controls

Namespace Commands
    ''' <summary>
    ''' Saves the document the PDF viewer shows (its stream) to a file the user picks.
    ''' </summary>
    Public Class CustomSaveCommand
        Implements ICommand

        Private ReadOnly pvViewer As RadPdfViewer
        Private ReadOnly pvStream As Stream

        Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

        Sub New(ByVal pViewer As RadPdfViewer, ByVal pStream As Stream)
            pvViewer = pViewer
            pvStream = pStream
        End Sub

        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            ' The command is enabled only when a stream was given.
            Return pvStream IsNot Nothing
        End Function

        Public Sub Execute(parameter As Object) Implements ICommand.Execute
            Dim lSaveFileDialog As New Microsoft.Win32.SaveFileDialog
            lSaveFileDialog.Filter = "PDF (*.pdf)|*.pdf"
            lSaveFileDialog.DefaultExt = ".pdf"

            ' ShowDialog returns a nullable Boolean, and only an explicit True from a confirmed
            ' dialog saves; cancelling gives False.
            If lSaveFileDialog.ShowDialog() = True Then
                ' File.Create overwrites an existing file of that name.
                Using lFileStream As FileStream = File.Create(lSaveFileDialog.FileName)
                    ' Rewinding first makes the copy take the whole document even when the stream
                    ' was already read to its end, so the stream must be seekable.
                    pvStream.Position = 0
                    pvStream.CopyTo(lFileStream)
                End Using
            End If
        End Sub
    End Class
End Namespace
