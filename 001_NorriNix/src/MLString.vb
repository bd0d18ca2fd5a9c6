' Looks up localized strings by numeric id in the MultiLang resources of this assembly, using the
' current thread's UI culture.
Imports System.Globalization
Imports System.Reflection
Imports System.Resources

Friend Module MLString

    Public SupportedCultures As String() = {"de", "en", "fr", "nl"}
    Private RootNamespace As String = "NorriNix"
    Private ResMgr As ResourceManager

    ''' <summary>
    ''' RootNamespace is fixed and not empty, so the lookup uses the resource base name
    ''' NorriNix.MultiLang.
    ''' </summary>
    Sub New()
        If RootNamespace.Length > 0 Then
            ResMgr = New ResourceManager(RootNamespace & ".MultiLang", Assembly.GetExecutingAssembly())
        Else
            ResMgr = New ResourceManager("MultiLang", Assembly.GetExecutingAssembly())
        End If
    End Sub

    Public Sub ml_UseCulture(ByVal ci As CultureInfo)
        System.Threading.Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        Return ml_resource(StringID)
    End Function

    Public Function ml_resource(ByVal StringID As Integer) As String
        ' Builds the key by putting an underscore before the id, formatted with the invariant
        ' culture; for example, 42 gives "_42". The lookup follows the thread's CurrentUICulture,
        ' which ml_UseCulture sets.
        Return ResMgr.GetString("_" & StringID.ToString(CultureInfo.InvariantCulture))
    End Function

End Module
