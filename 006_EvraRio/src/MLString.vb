Imports System.Resources
Imports System.Reflection
Imports System.Threading
Imports System.Globalization

Module MLString

#Region "Declarations"

    ''' <summary>
    ''' Culture codes for which MultiLang resources are expected.
    ''' </summary>
    Public SupportedCultures() As String = {"en", "de", "fr", "nl"}
    Private RootNamespace As String = "EvraRio"
    Private ResMgr As ResourceManager
#End Region

#Region "ml_resource ml_UseCulture"
    ''' <summary>
    ''' Runs once, on first use of the module. With RootNamespace set, the resource base name
    ''' becomes "EvraRio.MultiLang".
    ''' </summary>
    Sub New()
        If RootNamespace.Length > 0 Then
            ResMgr = New System.Resources.ResourceManager(RootNamespace & ".MultiLang", Assembly.GetExecutingAssembly)
        Else
            ResMgr = New System.Resources.ResourceManager("MultiLang", Assembly.GetExecutingAssembly)
        End If
    End Sub

    Public Sub ml_UseCulture(ByVal ci As CultureInfo)
        ' Changes only the calling thread's UI culture; other threads keep theirs.
        Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    ''' <param name="StringID">The ID (number) of the string</param>
    ''' <param name="Text">[Optional, but highly recommended] The text of the original 
    '''        (english) string.</param>
    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        ' Text is ignored; the lookup uses StringID alone.
        Return ml_resource(StringID)
    End Function

    Public Function ml_resource(ByVal StringID As Integer) As String
        ' Keys are the ID with a leading underscore, formatted invariantly: 42 becomes "_42". A
        ' key that is not found returns Nothing.
        Return ResMgr.GetString("_" & StringID.ToString(System.Globalization.CultureInfo.InvariantCulture))
    End Function

#End Region

End Module
