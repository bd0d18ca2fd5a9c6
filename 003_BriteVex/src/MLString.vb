Imports System.Globalization
Imports System.Resources
Imports System.Threading

Module MLString

    'this MUST get populated with all supported cultures in the
    'order of the language dropdown, or combobox
    Public SupportedCultures() As String = {"en", "es", "fr", "nl"}

#Region "Helper functions"

    ''' <summary>
    ''' A non-empty root gives the base name "BriteVex.MultiLang".
    ''' </summary>
    Private RootNamespace As String = "BriteVex"

    'loads a system resource manager
    Dim ResMgr As ResourceManager =
        If(RootNamespace.Length > 0,
           New ResourceManager(RootNamespace & ".MultiLang",
           System.Reflection.Assembly.GetExecutingAssembly()),
           New ResourceManager("MultiLang",
           System.Reflection.Assembly.GetExecutingAssembly()))

    'this changes the culture at runtime
    Public Sub ml_UseCulture(ByVal ci As CultureInfo)
        ' Only the calling thread's UI culture changes, and lookups follow it.
        Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        'loads one selected string based on its ID number
        Return ml_resource(StringID)
    End Function

    'loads the requested resource 
    Public Function ml_resource(ByVal StringID As Integer) As String
        ' Resource keys are an underscore plus the ID in invariant digits, so 42 looks up
        ' "_42" in any culture; a missing key yields Nothing.
        Return ResMgr.GetString("_" & StringID.ToString(CultureInfo.InvariantCulture))
    End Function

#End Region

End Module
