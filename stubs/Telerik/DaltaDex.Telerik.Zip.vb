' Stand-in for Telerik's zip library (Telerik.Windows.Zip), used by 010_DaltaDex to unpack downloaded price lists:
' reads an archive, with or without a password, through SharpZipLib. Reading only, with the members the program calls.
Imports System.IO
Imports SZ = ICSharpCode.SharpZipLib.Zip

Namespace Telerik.Windows.Zip

    Public Enum ZipArchiveMode
        [Read]
    End Enum

    Public Class DefaultEncryptionSettings
        Public Property Password As String
    End Class

    Public Class ZipArchive
        Implements IDisposable

        Private ReadOnly fldZipFile As SZ.ZipFile

        Public Sub New(stream As Stream, mode As ZipArchiveMode, leaveStreamOpen As Boolean, entryNameEncoding As Text.Encoding,
                       compressionSettings As Object, encryptionSettings As DefaultEncryptionSettings)
            ' entryNameEncoding and compressionSettings are ignored here, unlike Telerik's
            ' ZipArchive, which decodes entry names with the given encoding; names follow
            ' SharpZipLib's own rules, and only reading is supported.
            fldZipFile = New SZ.ZipFile(stream, leaveStreamOpen)
            If encryptionSettings IsNot Nothing Then fldZipFile.Password = encryptionSettings.Password
        End Sub

        ''' <summary>The archive's files (folders left out).</summary>
        Public ReadOnly Property Entries As IEnumerable(Of ZipArchiveEntry)
            Get
                Return fldZipFile.Cast(Of SZ.ZipEntry).Where(Function(lEntry) lEntry.IsFile).Select(Function(lEntry) New ZipArchiveEntry(fldZipFile, lEntry)).ToList
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            fldZipFile.Close()
        End Sub
    End Class

    Public Class ZipArchiveEntry
        Implements IDisposable

        Private ReadOnly fldZipFile As SZ.ZipFile
        Private ReadOnly fldZipEntry As SZ.ZipEntry

        Friend Sub New(pZipFile As SZ.ZipFile, pZipEntry As SZ.ZipEntry)
            fldZipFile = pZipFile
            fldZipEntry = pZipEntry
        End Sub

        ''' <summary>The entry's content, decrypted with the archive's password.</summary>
        Public Function Open() As Stream
            Return fldZipFile.GetInputStream(fldZipEntry)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace Telerik.Windows.Zip.Extensions

    Public NotInheritable Class ZipFile
        Public Shared Sub ExtractToFile(source As ZipArchiveEntry, destinationFileName As String, overwrite As Boolean)
            Using lInput As Stream = source.Open(), lOutput As New FileStream(destinationFileName, If(overwrite, FileMode.Create, FileMode.CreateNew))
                lInput.CopyTo(lOutput)
            End Using
        End Sub
    End Class

End Namespace
