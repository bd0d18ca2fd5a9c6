Namespace ml_resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class WINSettings

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.WINSettings", GetType(WINSettings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Admin modus.
        '''</summary>
        Public Shared ReadOnly Property Admin_modus() As String
            Get
                Return ResourceManager.GetString("Admin_modus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancel.
        '''</summary>
        Public Shared ReadOnly Property Cancel0() As String
            Get
                Return ResourceManager.GetString("Cancel0", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Client modus.
        '''</summary>
        Public Shared ReadOnly Property Client_modus() As String
            Get
                Return ResourceManager.GetString("Client_modus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Documents location.
        '''</summary>
        Public Shared ReadOnly Property Documents_location() As String
            Get
                Return ResourceManager.GetString("Documents_location", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Save.
        '''</summary>
        Public Shared ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Settings.
        '''</summary>
        Public Shared ReadOnly Property Settings() As String
            Get
                Return ResourceManager.GetString("Settings", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Start-up language.
        '''</summary>
        Public Shared ReadOnly Property Startup_language() As String
            Get
                Return ResourceManager.GetString("Startup_language", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Start-up modus.
        '''</summary>
        Public Shared ReadOnly Property Startup_modus() As String
            Get
                Return ResourceManager.GetString("Startup_modus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You are not allowed to save due conflicts.
        '''</summary>
        Public Shared ReadOnly Property You_are_not_allowed_to_save_do() As String
            Get
                Return ResourceManager.GetString("You_are_not_allowed_to_save_do", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
