' Holds search result rows and the collections that carry them to a bound view. TBASSearchType
' stores the record a result points to (table, code, id), together with five display texts, five
' extra texts, an image and a status, and every property setter raises a change notification.
' TBASSearchCollObsType is an observable list whose change events can be held back during bulk
' updates and replaced by one Reset when notification is switched back on. TBASSearchCollType is a
' plain collection of the same rows.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace TYPES

    Public Class TBASSearchCollType
        Inherits Collection(Of TBASSearchType)

    End Class


    Public Class TBASSearchCollObsType
        Inherits ObservableCollection(Of TBASSearchType)

        ''' <summary>
        ''' Callers set this around bulk changes; switching it off releases one Reset if anything
        ''' was held back meanwhile.
        ''' </summary>
        Private pvSuspendNotification As Boolean
        Public Property SuspendNotification() As Boolean
            Get
                Return pvSuspendNotification
            End Get
            Set(ByVal value As Boolean)
                pvSuspendNotification = value

                ' A Reset is raised only if at least one change was swallowed while suspended. For
                ' example, set True, add 50 rows, then set False, and the view gets a single Reset
                ' instead of 50 Add events. Setting True has no effect of its own.
                If Not pvSuspendNotification Then
                    If NotificationSuspended Then
                        OnCollectionChanged(New System.Collections.Specialized.NotifyCollectionChangedEventArgs(System.Collections.Specialized.NotifyCollectionChangedAction.Reset))

                        ' Cleared after the Reset, so a later switch-off with no changes in
                        ' between raises nothing.
                        NotificationSuspended = False
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Records that a change event was swallowed while notifications were suspended.
        ''' </summary>
        Private Property NotificationSuspended() As Boolean


        ''' <summary>
        ''' Only CollectionChanged is held back here; the base class still raises its property
        ''' notifications, such as Count, on each change.
        ''' </summary>
        Protected Overrides Sub OnCollectionChanged(ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
            If SuspendNotification Then
                NotificationSuspended = True
            Else
                MyBase.OnCollectionChanged(e)
            End If
        End Sub
    End Class

    Public Class TBASSearchType
        Inherits GLBTypeBase

#Region " Declarations "

        'Fields
        Private pvPointerTable As String
        ''' <summary>
        ''' PointerTable, PointerCd and PointerId together identify the record a row leads to; Clear
        ''' sets them to empty text and 0.
        ''' </summary>
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvDisplay1 As String
        Private pvDisplay2 As String
        Private pvDisplay3 As String
        Private pvDisplay4 As String
        Private pvDisplay5 As String

        ''' <summary>
        ''' Neither the constructor nor Clear touches these, so they start as Nothing and keep their
        ''' values across a Clear.
        ''' </summary>
        Private pvExtraInformation1 As String
        Private pvExtraInformation2 As String
        Private pvExtraInformation3 As String
        Private pvExtraInformation4 As String
        Private pvExtraInformation5 As String

        ''' <summary>
        ''' Backs the ImageSource property.
        ''' </summary>
        Private pvImageUrl As System.Windows.Media.ImageSource

        ''' <summary>
        ''' Clear sets this field directly, so that reset raises no Status notification; setting the
        ''' Status property does raise one.
        ''' </summary>
        Private pvStatus As ENUMS.TBASSeachStatusEnum

#End Region

#Region " Properties "

        'Properties
        Public Property PointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal value As String)
                pvPointerTable = value
                ' Every setter notifies without comparing values, so a bound row refreshes
                ' whenever any value is assigned, even an unchanged one.
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property PointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property PointerId() As Long
            Get
                Return pvPointerId
            End Get
            Set(ByVal value As Long)
                pvPointerId = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Display1() As String
            Get
                Return pvDisplay1
            End Get
            Set(ByVal value As String)
                pvDisplay1 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Display2() As String
            Get
                Return pvDisplay2
            End Get
            Set(ByVal value As String)
                pvDisplay2 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Display3() As String
            Get
                Return pvDisplay3
            End Get
            Set(ByVal value As String)
                pvDisplay3 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Display4() As String
            Get
                Return pvDisplay4
            End Get
            Set(ByVal value As String)
                pvDisplay4 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Display5() As String
            Get
                Return pvDisplay5
            End Get
            Set(ByVal value As String)
                pvDisplay5 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ImageSource() As System.Windows.Media.ImageSource
            Get
                Return pvImageUrl
            End Get
            Set(ByVal value As System.Windows.Media.ImageSource)
                pvImageUrl = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Status() As ENUMS.TBASSeachStatusEnum
            Get
                Return pvStatus
            End Get
            Set(ByVal value As ENUMS.TBASSeachStatusEnum)
                pvStatus = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ExtraInformation1() As String
            Get
                Return pvExtraInformation1
            End Get
            Set(ByVal value As String)
                pvExtraInformation1 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ExtraInformation2() As String
            Get
                Return pvExtraInformation2
            End Get
            Set(ByVal value As String)
                pvExtraInformation2 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ExtraInformation3() As String
            Get
                Return pvExtraInformation3
            End Get
            Set(ByVal value As String)
                pvExtraInformation3 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ExtraInformation4() As String
            Get
                Return pvExtraInformation4
            End Get
            Set(ByVal value As String)
                pvExtraInformation4 = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ExtraInformation5() As String
            Get
                Return pvExtraInformation5
            End Get
            Set(ByVal value As String)
                pvExtraInformation5 = value
                NotifyPropertyChanged()
            End Set
        End Property

#End Region

#Region " Constructors "
        'Constructors
        Public Sub New()
            ' Runs Clear, so the pointer and display texts start empty rather than Nothing and
            ' Status starts as cActive.
            Clear()
        End Sub
#End Region

#Region " Overrides "
        'Overrides

        Public Overrides Sub Clear()
            ' Goes through the setters, so each reset field raises its own change notification;
            ' ImageSource and the extra texts are left as they are.
            PointerCd = String.Empty
            PointerId = 0
            PointerTable = String.Empty

            Display1 = String.Empty
            Display2 = String.Empty
            Display3 = String.Empty
            Display4 = String.Empty
            Display5 = String.Empty

            pvStatus = ENUMS.TBASSeachStatusEnum.cActive
        End Sub

#End Region

    End Class


End Namespace
