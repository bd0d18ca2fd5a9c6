' Fills Sato label templates read from text files with caller values and sends the result to a
' printer through the inherited DevicePrinter methods. Each method reads a whole template, fills
' its {0}, {1}… placeholders from pPrintValues with String.Format, and passes the command to Print
' or SerialPrint. PrintLabel takes the template name from the caller, while the other three
' methods use fixed file names under pLabelsPath. SerialPrintPalletLabel writes on the port that
' SerialOpen must already have opened, so the calls go SerialOpen, then one or more
' SerialPrintPalletLabel, then SerialClose.
Imports System.IO

Namespace DEVICES

    Public Class DevicePrinterSato
        Inherits DevicePrinter

        ''' <summary>
        ''' Returns 0 without printing when the template is empty. It also returns 0 when any step
        ''' throws, because the Catch leaves the result unchanged. Otherwise it returns Print's
        ''' code.
        ''' </summary>
        Public Function PrintLabel(ByVal pLabelsPath As String, ByVal pLabelsName As String, ByVal pDeviceParam As GLBTypeBase, ByVal pPrintValues As String(), ByVal pDeviceType As String, ByVal pDomainUid As String, ByRef pException As GLBExceptionBase) As Short

            PrintLabel = Nothing

            Dim FilePath As String
            Dim PrintCommandFile As StreamReader
            Dim PrintString As String
            Dim PrintCommand As String
            Dim ErrorStep As String = "?.?"

            PrintCommand = String.Empty

            Try

                ErrorStep = "1.0"

                ' Path.Combine returns pLabelsName alone when it is a rooted path, so an absolute
                ' template name ignores pLabelsPath.
                FilePath = Path.Combine(pLabelsPath, pLabelsName)

                ErrorStep = "1.1"

                PrintCommandFile = New System.IO.StreamReader(FilePath)

                ErrorStep = "1.2"

                PrintString = PrintCommandFile.ReadToEnd()
                PrintCommandFile.Close()

                If PrintString <> String.Empty Then

                    ' Each {n} in the template takes pPrintValues(n): a template "L{0}-{1}" with
                    ' values {"123","A"} gives "L123-A". Literal braces must be written as {{ and
                    ' }}. A placeholder past the end of the array raises FormatException, which
                    ' ends in the Catch.
                    PrintCommand = String.Format(PrintString, pPrintValues)
                    ' The empty string literal fills Print's ByRef response argument, so any reply
                    ' from a TCP printer is dropped.
                    PrintLabel = Print(pDeviceParam, PrintCommand, pDeviceType, "", pException)

                End If

            Catch ex As Exception

            End Try

        End Function

        Public Function SerialPrintPalletLabel(ByVal pLabelsPath As String, ByVal pPrintValues As String(), ByRef pException As GLBExceptionBase) As Short

            ' The folder and file name are joined with "/". Unlike PrintLabel, this method lets
            ' exceptions from reading or formatting reach the caller.
            Dim PrintCommandFile As New System.IO.StreamReader(pLabelsPath + "/SOD_PalletLabel.txt")
            Dim PrintString = PrintCommandFile.ReadToEnd()
            PrintCommandFile.Close()
            Dim PrintCommand As String = String.Empty

            PrintCommand = String.Format(PrintString, pPrintValues)
            ' Sends on the port that SerialOpen left open; nothing here opens or closes it.
            SerialPrintPalletLabel = SerialPrint(PrintCommand, pException)

        End Function

        Public Function PrintPalletLabelLocation(ByVal pLabelsPath As String, ByVal pDeviceParam As GLBTypeBase, ByVal pPrintValues As String(), ByVal pDeviceType As String, ByVal pDomainUid As String, ByRef pException As GLBExceptionBase) As Short

            ' Follows the same read, format and print sequence as PrintLabel, but with a fixed
            ' template and no empty-template check, so an empty file still sends an empty command.
            Dim PrintCommandFile As New System.IO.StreamReader(pLabelsPath + "/SOD_PalletLabelLocation.txt")
            Dim PrintString = PrintCommandFile.ReadToEnd()
            PrintCommandFile.Close()
            Dim PrintCommand As String = String.Empty

            PrintCommand = String.Format(PrintString, pPrintValues)
            PrintPalletLabelLocation = Print(pDeviceParam, PrintCommand, pDeviceType, "", pException)

        End Function

        Public Function PrintLocationLabels(ByVal pLabelsPath As String, ByVal pDeviceParam As GLBTypeBase, ByVal pPrintValues As String(), ByVal pDeviceType As String, ByVal pDomainUid As String, ByRef pException As GLBExceptionBase) As Short

            Dim PrintCommandFile As New System.IO.StreamReader(pLabelsPath + "/SodLocations.txt")
            Dim PrintString = PrintCommandFile.ReadToEnd()
            PrintCommandFile.Close()
            Dim PrintCommand As String = String.Empty

            ' The template is formatted once, so one call produces a single command built from all
            ' of pPrintValues.
            PrintCommand = String.Format(PrintString, pPrintValues)
            PrintLocationLabels = Print(pDeviceParam, PrintCommand, pDeviceType, "", pException)

        End Function

    End Class

End Namespace
