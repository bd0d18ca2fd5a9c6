''' <summary>
''' Looks up localized strings by numeric id in the MultiLang resources of the executing assembly,
''' using the current thread's UI culture, which ml_UseCulture sets. ma_DescriptionAttribute takes
''' its description from the project resources by resource name.
''' </summary>
Module MLString

  ' Change this variable to match your specific array of supported cultures...
  Public SupportedCultures() As String = {"de", "en", "fr", "nl"}

  Dim RootNamespace As String = "LyPAR_TYPES"
  Dim ResMgr As System.Resources.ResourceManager

  ''' <summary>
  ''' Runs once, before the module is first used; since RootNamespace is not empty, the base name
  ''' gets its prefix.
  ''' </summary>
  Sub New()
    If RootNamespace.Length > 0 Then
      ResMgr = New System.Resources.ResourceManager(RootNamespace & ".MultiLang", _
                                                    System.Reflection.Assembly.GetExecutingAssembly())
    Else
      ResMgr = New System.Resources.ResourceManager("MultiLang", _
                                                    System.Reflection.Assembly.GetExecutingAssembly())
    End If
  End Sub

  Public Sub ml_UseCulture(ByVal ci As System.Globalization.CultureInfo)
    ' Affects only the calling thread; lookups without an explicit culture follow it.
    System.Threading.Thread.CurrentThread.CurrentUICulture = ci
  End Sub

  Public Function ml_string(ByVal StringID As Integer, _
                            Optional ByVal Text As String = "") As String
    Return ml_resource(StringID)
  End Function

  Public Function ml_resource(ByVal StringID As Integer) As String
    ' The key is the id with an underscore in front, so 42 gives "_42"; invariant formatting adds
    ' no group separators, and a missing key returns Nothing.
    ml_resource = ResMgr.GetString("_" & StringID.ToString(System.Globalization.CultureInfo.InvariantCulture))
  End Function

End Module


Class ma_DescriptionAttribute
    Inherits System.ComponentModel.DescriptionAttribute

    Sub New(ByVal ResourceName As String)
        ' The description is read when the attribute is built; an unknown name gives Nothing.
        MyBase.New(My.Resources.ResourceManager.GetString(ResourceName))
    End Sub

End Class
