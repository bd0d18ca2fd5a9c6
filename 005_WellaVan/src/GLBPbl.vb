' Holds the state flags for a screen or panel that a WPF view can bind to. Has...Function flags
' say which toolbar functions exist, Can... flags say which are usable now, HasRight... flags hold
' the user's rights, and IsLoading, IsLoaded, IsNew and IsReadOnly track the lifecycle. Most flags
' come in pairs: a positive and a negated property over one backing field. Every setter of a pair
' raises change notifications for both names, so controls bound to either side stay in step. The
' loading flag gates saving, so CanSave stays false while IsLoading is true. The lifecycle setters
' take effect only at run time, so a designer surface leaves them at their defaults.
Imports System.ComponentModel
Imports System.ComponentModel.Design.Serialization
Imports System.Windows
Imports System.Windows.Controls


Public Class GLBPbl
    Implements ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' The constructor does no work. Every flag starts at its field default, which is False except
    ''' for IsEnabled, and Title starts empty.
    ''' </summary>
    Sub New()

    End Sub


    ''' <summary>
    ''' Backing field shared by CanDelete and CanNotDelete. The two properties are views of one
    ''' value, so they can never disagree.
    ''' </summary>
    Private pvCanDelete As Boolean
    Overridable Property CanDelete As Boolean
        Get
            Return pvCanDelete
        End Get
        Set(ByVal value As Boolean)
            pvCanDelete = value
            ' Both names are raised because this change also flips CanNotDelete; a binding to
            ' either property would otherwise show a stale value.
            NotifyPropertyChanged("CanDelete")
            NotifyPropertyChanged("CanNotDelete")
        End Set
    End Property

    ''' <summary>
    ''' Shared by CanHelp and CanNotHelp, with the same two-name notification as the delete pair.
    ''' </summary>
    Private pvCanHelp As Boolean
    Overridable Property CanHelp As Boolean
        Get
            Return pvCanHelp
        End Get
        Set(ByVal value As Boolean)
            pvCanHelp = value
            NotifyPropertyChanged("CanHelp")
            NotifyPropertyChanged("CanNotHelp")
        End Set
    End Property

    ''' <summary>
    ''' Negated view of pvCanDelete: setting CanNotDelete = True stores False, and CanDelete then
    ''' reads False.
    ''' </summary>
    Overridable Property CanNotDelete As Boolean
        Get
            Return Not pvCanDelete
        End Get
        Set(ByVal value As Boolean)
            pvCanDelete = Not value
            NotifyPropertyChanged("CanDelete")
            NotifyPropertyChanged("CanNotDelete")
        End Set
    End Property

    Overridable Property CanNotHelp As Boolean
        Get
            Return Not pvCanHelp
        End Get
        Set(ByVal value As Boolean)
            pvCanHelp = Not value
            NotifyPropertyChanged("CanHelp")
            NotifyPropertyChanged("CanNotHelp")
        End Set
    End Property

    ''' <summary>
    ''' Shared by CanPrint and CanNotPrint. CanNotPrint is declared first, but both properties read
    ''' and write this one field.
    ''' </summary>
    Private pvCanPrint As Boolean
    Overridable Property CanNotPrint As Boolean
        Get
            Return Not pvCanPrint
        End Get
        Set(ByVal value As Boolean)
            pvCanPrint = Not value
            NotifyPropertyChanged("CanPrint")
            NotifyPropertyChanged("CanNotPrint")
        End Set
    End Property

    ''' <summary>
    ''' Shared by CanRefresh and CanNotRefresh in the same way as the print pair.
    ''' </summary>
    Private pvCanRefresh As Boolean
    Overridable Property CanNotRefresh As Boolean
        Get
            Return Not pvCanRefresh
        End Get
        Set(ByVal value As Boolean)
            pvCanRefresh = Not value
            NotifyPropertyChanged("CanRefresh")
            NotifyPropertyChanged("CanNotRefresh")
        End Set
    End Property

    ''' <summary>
    ''' Shared by CanSave and CanNotSave and explicitly False at start, so CanNotSave reads True
    ''' until something enables saving.
    ''' </summary>
    Private pvCanSave As Boolean = False
    Overridable Property CanNotSave As Boolean
        Get
            Return Not pvCanSave
        End Get
        Set(ByVal value As Boolean)
            ' While IsLoading is true the value is ignored and saving is forced off. For example,
            ' setting CanNotSave = False during a load leaves CanSave False and CanNotSave True.
            ' The notifications still fire, so bindings re-read the unchanged value.
            If Not IsLoading Then pvCanSave = Not value Else pvCanSave = False
            NotifyPropertyChanged("CanSave")
            NotifyPropertyChanged("CanNotSave")
        End Set
    End Property

    Overridable Property CanPrint As Boolean
        Get
            Return pvCanPrint
        End Get
        Set(ByVal value As Boolean)
            pvCanPrint = value
            NotifyPropertyChanged("CanPrint")
            NotifyPropertyChanged("CanNotPrint")
        End Set
    End Property

    Overridable Property CanRefresh As Boolean
        Get
            Return pvCanRefresh
        End Get
        Set(ByVal value As Boolean)
            pvCanRefresh = value
            NotifyPropertyChanged("CanRefresh")
            NotifyPropertyChanged("CanNotRefresh")
        End Set
    End Property

    Overridable Property CanSave As Boolean
        Get
            Return pvCanSave
        End Get
        Set(ByVal value As Boolean)
            ' Same loading guard as CanNotSave: with IsLoading True, CanSave = True stores False.
            ' Callers must clear IsLoading before enabling saving. Enabling saving first and then
            ' ending the load does not bring it back.
            If Not IsLoading Then pvCanSave = value Else pvCanSave = False
            NotifyPropertyChanged("CanSave")
            NotifyPropertyChanged("CanNotSave")
        End Set
    End Property
    ''' <summary>
    ''' The Has...Function flags say which functions the screen offers at all, separate from the
    ''' Can... flags that say whether they are usable right now. Each raises a single notification
    ''' because none has a negated twin.
    ''' </summary>
    Private pvHasCloseFunction As Boolean
    Overridable Property HasCloseFunction As Boolean
        Get
            Return pvHasCloseFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasCloseFunction = value
            NotifyPropertyChanged("HasCloseFunction")
        End Set
    End Property

    Private pvHasDeleteFunction As Boolean
    Overridable Property HasDeleteFunction As Boolean
        Get
            Return pvHasDeleteFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasDeleteFunction = value
            NotifyPropertyChanged("HasDeleteFunction")
        End Set
    End Property

    Private pvHasFirstRecordFunction As Boolean
    Overridable Property HasFirstRecordFunction As Boolean
        Get
            Return pvHasFirstRecordFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasFirstRecordFunction = value
            NotifyPropertyChanged("HasFirstRecordFunction")
        End Set
    End Property
    Private pvHasLastRecordFunction As Boolean
    Overridable Property HasLastRecordFunction As Boolean
        Get
            Return pvHasLastRecordFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasLastRecordFunction = value
            NotifyPropertyChanged("HasLastRecordFunction")
        End Set
    End Property

    Private pvHasNextRecordFunction As Boolean
    Overridable Property HasNextRecordFunction As Boolean
        Get
            Return pvHasNextRecordFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasNextRecordFunction = value
            NotifyPropertyChanged("HasNextRecordFunction")
        End Set
    End Property

    Private pvHasPreviousRecordFunction As Boolean
    Overridable Property HasPreviousRecordFunction As Boolean
        Get
            Return pvHasPreviousRecordFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasPreviousRecordFunction = value
            NotifyPropertyChanged("HasPreviousRecordFunction")
        End Set
    End Property

    Private pvHasPrintFunction As Boolean
    Overridable Property HasPrintFunction As Boolean
        Get
            Return pvHasPrintFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasPrintFunction = value

            NotifyPropertyChanged("HasPrintFunction")
        End Set
    End Property

    Private pvHasRefreshFunction As Boolean
    Overridable Property HasRefreshFunction As Boolean
        Get
            Return pvHasRefreshFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasRefreshFunction = value
            NotifyPropertyChanged("HasRefreshFunction")
        End Set
    End Property

    ''' <summary>
    ''' The right flags also notify their HasNot... twins, which hold no field of their own.
    ''' </summary>
    Private pvHasRightDelete As Boolean
    Overridable Property HasRightDelete As Boolean
        Get
            Return pvHasRightDelete
        End Get
        Set(ByVal value As Boolean)
            pvHasRightDelete = value
            NotifyPropertyChanged("HasRightDelete")
            NotifyPropertyChanged("HasNotRightDelete")
        End Set
    End Property

    Private pvHasRightEdit As Boolean
    Overridable Property HasRightEdit As Boolean
        Get
            Return pvHasRightEdit
        End Get
        Set(ByVal value As Boolean)
            pvHasRightEdit = value
            NotifyPropertyChanged("HasRightEdit")
            NotifyPropertyChanged("HasNotRightEdit")
        End Set
    End Property

    Private pvHasRightOpen As Boolean
    Overridable Property HasRightOpen As Boolean
        Get
            Return pvHasRightOpen
        End Get
        Set(ByVal value As Boolean)
            pvHasRightOpen = value
            NotifyPropertyChanged("HasRightOpen")
            NotifyPropertyChanged("HasNotRightOpen")
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes through HasRightDelete rather than the field, so the notifications for both
    ''' names come from that setter. Setting HasNotRightDelete = False sets HasRightDelete to True.
    ''' </summary>
    Overridable Property HasNotRightDelete As Boolean
        Get
            Return Not HasRightDelete
        End Get
        Set(ByVal value As Boolean)
            HasRightDelete = Not value
        End Set
    End Property
    ''' <summary>
    ''' Negated view routed through HasRightEdit, which raises both notifications.
    ''' </summary>
    Overridable Property HasNotRightEdit As Boolean
        Get
            Return Not HasRightEdit
        End Get
        Set(ByVal value As Boolean)
            HasRightEdit = Not value
        End Set
    End Property
    ''' <summary>
    ''' Negated view routed through HasRightOpen, which raises both notifications.
    ''' </summary>
    Overridable Property HasNotRightOpen As Boolean
        Get
            Return Not HasRightOpen
        End Get
        Set(ByVal value As Boolean)
            HasRightOpen = Not value
        End Set
    End Property


    Private pvHasSaveFunction As Boolean
    Overridable Property HasSaveFunction As Boolean
        Get
            Return pvHasSaveFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasSaveFunction = value
            NotifyPropertyChanged("HasSaveFunction")
        End Set
    End Property

    Private pvHasSearchFunction As Boolean
    Overridable Property HasSearchFunction As Boolean
        Get
            Return pvHasSearchFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasSearchFunction = value
            NotifyPropertyChanged("HasSearchFunction")
        End Set
    End Property

    Private pvHasUserFunction As Boolean
    Overridable Property HasUserFunction As Boolean
        Get
            Return pvHasUserFunction
        End Get
        Set(ByVal value As Boolean)
            pvHasUserFunction = value
            NotifyPropertyChanged("HasUserFunction")
        End Set
    End Property

    ''' <summary>
    ''' Location of help content for this screen. It may be Nothing and is set independently of
    ''' CanHelp.
    ''' </summary>
    Private pvHelp As Uri
    Overridable Property Help As Uri
        Get
            Return pvHelp
        End Get
        Set(ByVal value As Uri)
            pvHelp = value
            NotifyPropertyChanged("Help")
        End Set
    End Property

    Private pvIsAddNew As Boolean
    ''' <summary>
    ''' IsAddNew is an alias of IsNew and reads and writes through that property, so it shares the
    ''' run-time guard. Its change notifications go out under IsNew and IsNotNew, not under
    ''' IsAddNew.
    ''' </summary>
    Overridable Property IsAddNew As Boolean
        Get
            Return IsNew
        End Get
        Set(ByVal value As Boolean)
            IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True, unlike the other flags, so the screen is enabled until a caller turns it off.
    ''' </summary>
    Private pvIsEnabled As Boolean = True
    Overridable Property IsEnabled As Boolean
        Get
            Return pvIsEnabled
        End Get
        Set(ByVal value As Boolean)
            pvIsEnabled = value
            NotifyPropertyChanged("IsEnabled")
        End Set
    End Property

    Private pvIsLoaded As Boolean
    Overridable Property IsLoaded As Boolean
        Get
            Return pvIsLoaded
        End Get
        Set(ByVal value As Boolean)
            ' LicenseManager.UsageMode is DesignTime while a designer hosts the object. There the
            ' assignment and its notifications are skipped and IsLoaded stays False; at run time
            ' this is a plain set.
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsLoaded = value
                NotifyPropertyChanged("IsLoaded")
                NotifyPropertyChanged("IsNotLoaded")
            End If
        End Set
    End Property

    Private pvIsLoading As Boolean
    Overridable Property IsLoading As Boolean
        Get
            Return pvIsLoading
        End Get
        Set(ByVal value As Boolean)
            ' Same run-time guard. Setting this flag does not change pvCanSave; it only affects
            ' CanSave and CanNotSave writes made while it is True.
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                pvIsLoading = value

                NotifyPropertyChanged("IsLoading")
                NotifyPropertyChanged("IsNotLoading")
            End If
        End Set
    End Property

    Private pvIsNew As Boolean
    Overridable Property IsNew As Boolean
        Get
            Return pvIsNew
        End Get
        Set(ByVal value As Boolean)
            ' Same run-time guard, so a designer always sees IsNew as False.
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                pvIsNew = value

                NotifyPropertyChanged("IsNew")
                NotifyPropertyChanged("IsNotNew")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This negated view and the ones below share the run-time guard and raise both names, matching
    ''' their positive counterparts.
    ''' </summary>
    Overridable Property IsNotLoaded As Boolean
        Get
            Return Not pvIsLoaded
        End Get
        Set(ByVal value As Boolean)
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsLoaded = Not value
                NotifyPropertyChanged("IsLoaded")
                NotifyPropertyChanged("IsNotLoaded")
            End If
        End Set
    End Property

    Overridable Property IsNotLoading As Boolean
        Get
            Return Not pvIsLoading
        End Get
        Set(ByVal value As Boolean)
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsLoading = Not value
                NotifyPropertyChanged("IsLoading")
                NotifyPropertyChanged("IsNotLoading")
            End If
        End Set
    End Property

    Overridable Property IsNotNew As Boolean
        Get
            Return Not pvIsNew
        End Get
        Set(ByVal value As Boolean)
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsNew = Not value
                NotifyPropertyChanged("IsNew")
                NotifyPropertyChanged("IsNotNew")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shared by IsReadOnly and IsNotReadOnly. Both setters carry the run-time guard like the other
    ''' lifecycle flags.
    ''' </summary>
    Private pvIsReadOnly As Boolean
    Overridable Property IsNotReadOnly As Boolean
        Get
            Return Not pvIsReadOnly
        End Get
        Set(ByVal value As Boolean)
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsReadOnly = Not value
                NotifyPropertyChanged("IsReadOnly")
                NotifyPropertyChanged("IsNotReadOnly")
            End If
        End Set
    End Property

    Overridable Property IsReadOnly As Boolean
        Get
            Return pvIsReadOnly
        End Get
        Set(ByVal value As Boolean)
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then

                pvIsReadOnly = value
                NotifyPropertyChanged("IsReadOnly")
                NotifyPropertyChanged("IsNotReadOnly")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsSaving and IsSingleton have no design-time guard and no negated twin, so setting them in a
    ''' designer takes effect.
    ''' </summary>
    Private pvIsSaving As Boolean
    Overridable Property IsSaving As Boolean
        Get
            Return pvIsSaving
        End Get
        Set(ByVal value As Boolean)
            pvIsSaving = value
            NotifyPropertyChanged("IsSaving")
        End Set
    End Property

    Private pvIsSingleton As Boolean
    Overridable Property IsSingleton As Boolean
        Get
            Return pvIsSingleton
        End Get
        Set(ByVal value As Boolean)
            pvIsSingleton = value
            NotifyPropertyChanged("IsSingleton")
        End Set
    End Property

    ''' <summary>
    ''' Typed Object, so nothing here limits what kind of owner it holds.
    ''' </summary>
    Private pvParentObject As Object
    Overridable Property ParentObject As Object
        Get
            Return pvParentObject
        End Get
        Set(ByVal value As Object)
            pvParentObject = value
            NotifyPropertyChanged("ParentObject")
        End Set
    End Property

    ''' <summary>
    ''' The WPF UserControl that hosts this state, when there is one.
    ''' </summary>
    Private pvParentUserControl As Controls.UserControl
    Overridable Property ParentUserControl As Controls.UserControl
        Get
            Return pvParentUserControl
        End Get
        Set(ByVal value As Controls.UserControl)
            pvParentUserControl = value
            NotifyPropertyChanged("ParentUserControl")
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so bindings show blank text before a title is
    ''' set.
    ''' </summary>
    Private pvTitle As String = String.Empty
    Overridable Property Title As String
        Get
            Return pvTitle
        End Get
        Set(ByVal value As String)
            pvTitle = value
            NotifyPropertyChanged("Title")
        End Set
    End Property

    Private pvVersion As Version
    Overridable Property Version As Version
        Get
            Return pvVersion
        End Get
        Set(ByVal value As Version)
            pvVersion = value
            NotifyPropertyChanged("Version")
        End Set
    End Property

    ''' <summary>
    ''' Raised by every setter through NotifyPropertyChanged. WPF bindings subscribe here and match
    ''' on the name string.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Names are passed as literal strings, so renaming a property also needs the matching literal
    ''' updated, or bindings to it stop refreshing. With no subscribers, RaiseEvent does nothing.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal name As String)

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))

    End Sub

End Class
