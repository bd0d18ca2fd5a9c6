Option Explicit On
Option Infer Off
Option Strict On

Imports System.Globalization

Public Class DomainInfo
    Inherits WellaVan.GLBDomainInfo
#Region " Public shared fields"
    Public Shared ReadOnly Property DomainUid() As String
        Get
            ' Braced upper-case text. Guid.ToString() gives lower case without braces, so
            ' compare against this exact form.
            Return "{4DFA1422-A07C-4005-8ACE-780DD6F5F44A}"
        End Get
    End Property

#End Region
End Class

Module MLString

#Region " Variables"

    ' Needed for Multi language 'These string are used in the "GetString" IL-function
    Public SupportedCultures() As String = New String() {"de", "es", "fr", "he", "nl", "no", "ru", "en-GB", "ca-ES"}
    Private RootNamespace As String = "BrinoDex"
    Private ResMgr As Resources.ResourceManager
#End Region

    ' Consructor.
    Sub New()
        ' RootNamespace is never changed here, so only the first branch runs.
        If RootNamespace.Length > 0 Then
            ' The base name must match the embedded MultiLang resource, or lookups throw
            ' MissingManifestResourceException.
            ResMgr = New Resources.ResourceManager(RootNamespace & ".MultiLang", System.Reflection.Assembly.GetExecutingAssembly)
        Else
            ResMgr = New Resources.ResourceManager("MultiLang", System.Reflection.Assembly.GetExecutingAssembly)
        End If
    End Sub

    '! Add a CultureInfo instance to tell the resource manager which culture you are using
    Public Sub ml_UseCulture(ByVal ci As CultureInfo)
        ' Only the calling thread's UI culture changes. ml_resource reads it on every lookup.
        Threading.Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    ' This function is the one that is used through the classes in order to refer directly to the
    ' string resources to display
    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        Return ml_resource(StringID)
    End Function

    ''' <summary>
    ''' StringID 42 becomes key "_42". An unknown key returns Nothing.
    ''' </summary>
    Function ml_resource(ByVal StringID As Integer) As String
        ' The resource id's are changed to "_Nr" because resource names can not start with a number
        Return ResMgr.GetString("_" & StringID.ToString(CultureInfo.InvariantCulture))
    End Function
End Module

'/* * * * * * * * * * * * * * * * *
'		Class Resource Description
'* * * * * * * * * * * * * * * * */
Friend Class ma_DescriptionAttribute
    Inherits System.ComponentModel.DescriptionAttribute
    ' Methods
    Public Sub New(ByVal ResourceName As String)
        MyBase.New(My.Resources.Resources.ResourceManager.GetString(ResourceName))
    End Sub
End Class
