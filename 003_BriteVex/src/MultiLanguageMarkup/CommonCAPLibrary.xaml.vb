Imports BriteVex
Imports System.Windows.Markup
Imports System.Reflection
Imports System.ComponentModel
Imports System.Resources
Imports System.Globalization
Imports System.Windows

Namespace Global.MultiLanguageMarkup

    ''' <summary>
    '''     A Custom MarkupExtension that supports language on-the-fly change of controls. It basically binds to a resource 
    '''     string. Each control has its own private resource file along with a few common.
    ''' </summary>
    Friend Class LangExtension
        Inherits MarkupExtension

        Private _ResourceKey As String
        Private _Targets As List(Of target)
        Private _DesignCulture As CultureInfo
        Private _TargetDepOb As DependencyObject
        Private _Subscribed As Boolean

        ''' <summary>
        ''' LanguageChanged is shared, so an instance is subscribed to it only while one of the
        ''' elements held in _Targets is loaded.
        ''' </summary>
        Public Sub New(resourceKey As String)
            _ResourceKey = resourceKey
            _Targets = New List(Of target)()
            _DesignCulture = Nothing
            _TargetDepOb = Nothing
        End Sub

        Private Sub UpdateSubscription()
            Dim anyLoaded As Boolean = _Targets.Any(Function(x) x.loaded)
            If anyLoaded AndAlso Not _Subscribed Then
                AddHandler LanguageChanged, AddressOf ml_UpdateControls
                _Subscribed = True
            ElseIf Not anyLoaded AndAlso _Subscribed Then
                RemoveHandler LanguageChanged, AddressOf ml_UpdateControls
                _Subscribed = False
            End If
        End Sub

        ''' <summary>
        ''' ProvideValue is called by the framework to retrieve the binded value.
        ''' </summary>
        ''' <param name="serviceProvider"></param>
        ''' <returns></returns>
        Public Overrides Function ProvideValue(serviceProvider As IServiceProvider) As Object

            ' Retrieve target property that this MarkupExtension will be applied to.
            Dim pvt As IProvideValueTarget = TryCast(serviceProvider.GetService(GetType(IProvideValueTarget)),
                IProvideValueTarget)
            ' Without a target provider there is nothing to bind or refresh.
            If pvt Is Nothing Then
                Return Nothing
            End If

            Dim lTargetProperty As DependencyProperty = TryCast(pvt.TargetProperty, DependencyProperty)
            Dim lTargetDepOb As DependencyObject = TryCast(pvt.TargetObject, DependencyObject)
            If lTargetDepOb IsNot Nothing Then
                ' The culture is read from Design.Culture and watched only in the designer. At run
                ' time _DesignCulture stays Nothing, and GetString then uses CurrentUICulture.
                If DesignerProperties.GetIsInDesignMode(lTargetDepOb) Then
                    _TargetDepOb = lTargetDepOb
                    _DesignCulture = DirectCast(_TargetDepOb.GetValue(Design.CultureProperty), CultureInfo)
                    Dim dpd As DependencyPropertyDescriptor =
                            DependencyPropertyDescriptor.FromProperty(Design.CultureProperty, _TargetDepOb.[GetType]())
                    ' Only the last design-mode target is kept in _TargetDepOb, and
                    ' DesignCultureChanged reads the culture from that one element.
                    dpd.AddValueChanged(_TargetDepOb, AddressOf DesignCultureChanged)
                End If
            End If

            If TypeOf pvt.TargetObject Is FrameworkElement Then
                Dim fe As FrameworkElement = TryCast(pvt.TargetObject, FrameworkElement)
                AddHandler fe.Unloaded, AddressOf Element_Unloaded
                AddHandler fe.Loaded, AddressOf Element_Loaded
                _Targets.Add(New target() With {
                    .elem = fe,
                    .depobj = fe,
                    .depprop = lTargetProperty,
                    .loaded = True
                })
            ElseIf TypeOf pvt.TargetObject Is FrameworkContentElement Then
                Dim fce As FrameworkContentElement = TryCast(pvt.TargetObject, FrameworkContentElement)
                ' A content element is refreshed through its parent's Loaded and Unloaded events.
                ' Without a FrameworkElement parent it gets the text once and is never updated.
                If TypeOf fce.Parent Is FrameworkElement Then
                    Dim fe As FrameworkElement = TryCast(fce.Parent, FrameworkElement)
                    AddHandler fe.Unloaded, AddressOf Element_Unloaded
                    AddHandler fe.Loaded, AddressOf Element_Loaded
                    _Targets.Add(New target() With {
                        .elem = fe,
                        .depobj = fce,
                        .depprop = lTargetProperty,
                        .loaded = True
                    })
                End If
            Else
                ' Inside a template the target is a shared placeholder. Returning the extension
                ' itself makes WPF call ProvideValue again for each real element.
                If pvt.TargetObject.[GetType]().FullName = "System.Windows.SharedDp" Then
                    Return (Me)
                End If
            End If
            UpdateSubscription()
            ' GetString returns Nothing for a missing key.
            Return ResMgr.GetString(_ResourceKey, _DesignCulture)
        End Function

        ''' <summary>
        ''' Unloaded targets are skipped here; Element_Loaded brings them up to date when they come
        ''' back.
        ''' </summary>
        Protected Overridable Sub ml_UpdateControls()
            For Each tgt As target In _Targets
                If tgt.loaded Then
                    If tgt.elem IsNot Nothing AndAlso tgt.depprop IsNot Nothing Then
                        Dim val As String = ResMgr.GetString(_ResourceKey, _DesignCulture)
                        ' The target property must accept a String. The value replaces any local
                        ' value or binding on it.
                        tgt.depobj.SetValue(tgt.depprop, val)
                    End If
                End If
            Next
        End Sub

        Private Sub Element_Unloaded(sender As Object, e As RoutedEventArgs)
            Dim fe As FrameworkElement = TryCast(sender, FrameworkElement)
            If fe IsNot Nothing Then
                ' Targets are only flagged, never removed, so _Targets keeps every element this
                ' instance was applied to.
                Dim query As List(Of target) = _Targets.Where(Function(x) x.elem Is fe).ToList()
                query.ForEach(Sub(x) x.loaded = False)
                UpdateSubscription()
            End If
        End Sub

        Private Sub Element_Loaded(sender As Object, e As RoutedEventArgs)
            Dim fe As FrameworkElement = TryCast(sender, FrameworkElement)
            If fe IsNot Nothing Then
                For Each tgt As target In _Targets
                    If tgt.elem Is fe Then
                        ' Only targets flagged by Element_Unloaded are read again, so a first
                        ' Loaded does not fetch the string twice.
                        If Not tgt.loaded Then
                            tgt.loaded = True
                            If tgt.depprop IsNot Nothing Then
                                Dim val As String = ResMgr.GetString(_ResourceKey, _DesignCulture)
                                tgt.depobj.SetValue(tgt.depprop, val)
                            End If
                        End If
                    End If
                Next
                UpdateSubscription()
            End If
        End Sub

        ''' <summary>
        ''' Reads the designer culture again and refreshes every loaded target with it.
        ''' </summary>
        Private Sub DesignCultureChanged(sender As Object, e As EventArgs)
            _DesignCulture = DirectCast(_TargetDepOb.GetValue(Design.CultureProperty), CultureInfo)
            ml_UpdateControls()
        End Sub

        #Region "Language Change API"
        Private Class target
            Public elem As FrameworkElement
            Public depobj As DependencyObject
            Public depprop As DependencyProperty
            Public loaded As Boolean
        End Class

        ''' <summary>
        ''' The language has been changed at runtime so indicate the change to all subscribed controls.
        ''' </summary>
        Private Shared Event LanguageChanged()

        ''' <summary>
        ''' Call this after changing CurrentUICulture. Handlers run on the calling thread, and
        ''' SetValue needs the thread that owns each element.
        ''' </summary>
        Public Shared Sub BroadcastLanguageChanged()
            RaiseEvent LanguageChanged()
        End Sub
        #End Region

        #Region "ResourceManager"
        Private Shared RootNamespace As String = "BriteVex"
        ''' <summary>
        ''' The base name must match the embedded resources, the same "BriteVex.Resources" name
        ''' that My.Resources uses.
        ''' </summary>
        Private Shared ResMgr As New ResourceManager(RootNamespace + ".Resources",
            System.Reflection.Assembly.GetExecutingAssembly())
        #End Region
    End Class

    ''' <summary>
    ''' This class contains information on what element types/properties that should not be shown in the designer visual/property tree.
    ''' </summary>
    Friend Class Hide
        Public Shared Function GetOption(ByVal obj As Object) As HideOption
            ' default to all nodes visible
            Return HideOption.node
        End Function

        Public Shared Sub SetOption(ByVal obj As Object, ByVal value As HideOption)
        End Sub
    End Class

    ''' <summary>
    ''' Every member except node is a single bit, so options combine with Or.
    ''' </summary>
    <System.Flags()>
    Friend Enum HideOption
        ''' <summary>Show all nodes.</summary>
        node = 0
        [default] = 1
        ''' <summary>Hide the Uid property.</summary>
        uid = 2
        ''' <summary>Hide the controls (elements with high control percentage).</summary>
        ''' <remarks>Only controls (like Button, TextBox, etc.) are supposed to have this property set.</remarks>
        control = 4
        ''' <summary>Hide properties with low localizability.</summary>
        ''' <remarks>Could be very useful within
        ''' context of a custom control (e.g. in the Generic.xaml that comes with it).</remarks>
        other = 8
        ''' <summary>Hide uninteresting elements.</summary>
        elem = 16
        ''' <summary>Hide elements that shall not show up in the visual tree.</summary>
        vistree = 32
        ''' <summary>Hide elements that shall not show up in the property tree.</summary>
        proptree = 64
    End Enum

    ''' <summary>
    ''' This class contains attached properties for DesignTime and RunTime applications.
    ''' </summary>
    Friend Class Design
        ''' <summary>
        ''' Inherits passes a culture set on a root element down to all its children, and the
        ''' design-mode lookup above relies on this.
        ''' </summary>
        Public Shared ReadOnly CultureProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("Culture", GetType(CultureInfo), GetType(Design),
                                New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.Inherits))

        Public Shared Function GetCulture(ByVal obj As DependencyObject) As CultureInfo
            Return DirectCast(obj.GetValue(CultureProperty), CultureInfo)
        End Function

        Public Shared Sub SetCulture(ByVal obj As DependencyObject, ByVal value As CultureInfo)
            obj.SetValue(CultureProperty, value)
        End Sub

    End Class
End Namespace
