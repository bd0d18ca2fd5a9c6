Imports System.IO

''' <summary>
''' <para>
''' Auto-complete entry for an individual file or folder.
''' </para>
''' <para>File/folder name is used as the matching string.</para>
''' </summary>
Public Class AutoCompleteEntry

    Public type As String
    Public information As FileInfo

    ''' <summary>
    ''' fileInformation is not checked, so Name, ParentFolder and Size throw if it is Nothing.
    ''' </summary>
    Public Sub New(ByVal type As String, ByVal fileInformation As FileInfo)
        Me.type = type
        information = fileInformation
    End Sub

#Region "Properties"
    ''' <summary>
    ''' The property setters write the public fields directly and raise no change notification.
    ''' </summary>
    Public Property FileType() As String
        Get
            Return type
        End Get
        Set(ByVal value As String)
            type = value
        End Set
    End Property

    Public Property FileInformation() As FileInfo
        Get
            Return information
        End Get
        Set(ByVal value As FileInfo)
            information = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the path of the folder containing this file or folder.
    ''' </summary>
    Public ReadOnly Property ParentFolder() As String
        Get
            Return information.DirectoryName
        End Get
    End Property

    ''' <summary>
    ''' Returns the name of the file or folder.
    ''' </summary>
    Public ReadOnly Property Name() As String
        Get
            Return information.Name
        End Get
    End Property

    ''' <summary>
    ''' Returns the size of the file.  Applies only to files.
    ''' </summary>
    Public ReadOnly Property Size() As String
        Get
            ' A 2048-byte file gives "2048 bytes". FileInfo.Length throws when the path is a
            ' folder or no longer exists.
            Return information.Length & " bytes"
        End Get
    End Property
#End Region

End Class
