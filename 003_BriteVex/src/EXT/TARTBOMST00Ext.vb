' Extends the generated BOM header record and its collections. The collection compares each
' entry's start date with the current clock to find the BOM in force now and the one that comes
' next. The record adds display state, namely the article name, permission flags and status flags,
' plus an image path built from its pointer fields. Setters raise change notifications through the
' base class, and Clear resets the added state after the base fields.
Namespace EXT
'''<summary>
''' TARTBomsTCollExt
''' </summary>
Public Class TARTBomsTCollExt
    Inherits BriteVex.BASE.TARTBOMSTCollBase

    ''' <summary>
    ''' Latest start date that is not after Date.Now, which is the BOM currently in effect.
    ''' Date.MinValue means no entry has started yet, and also covers an empty collection. Example:
    ''' start dates 10 days ago, 3 days ago and 5 days ahead give the date 3 days ago.
    ''' </summary>
    Public ReadOnly Property CurrentBOMDate As Date
        Get
            Dim LvResult As Date = Date.MinValue
            If Me.Items.Count > 0 Then
                For Each LvBomd As TARTBomsTExt In Me.Items
                    ' Future entries fall into the empty Then branch and are skipped; an entry
                    ' starting exactly at the current moment counts as current, not next.
                    If LvBomd.fldStartDate > Date.Now Then
                    Else
                        If LvResult < LvBomd.fldStartDate Then
                            LvResult = LvBomd.fldStartDate
                        End If
                    End If
                Next
            End If
            Return LvResult
        End Get
    End Property
    ''' <summary>
    ''' Earliest start date strictly after Date.Now, which is the next BOM to take effect;
    ''' Date.MinValue means none is scheduled. Example: entries 5 days ahead and 2 days ahead give
    ''' the one 2 days ahead, and past entries are ignored.
    ''' </summary>
    Public ReadOnly Property NextBOMDate As Date
        Get
            Dim LvResult As Date = Date.MinValue
            If Me.Items.Count > 0 Then
                For Each LvBomd As TARTBomsTExt In Me.Items
                    If LvBomd.fldStartDate > Date.Now Then
                        ' Date.MinValue doubles as the marker for nothing found yet, so the first
                        ' future entry is always taken, and later ones replace it only when they
                        ' start earlier.
                        If LvResult = Date.MinValue OrElse LvBomd.fldStartDate < LvResult Then
                            LvResult = LvBomd.fldStartDate
                        End If
                    End If
                Next
            End If
            Return LvResult
        End Get
    End Property
End Class
''' <summary>
''' TARTBomsTCollObsExt
''' </summary>
Public Class TARTBomsTCollObsExt
    Inherits BriteVex.BASE.TARTBOMSTCollObsBase

End Class
''' <summary>
''' TARTBomsTExt
''' </summary>
Public Class TARTBomsTExt
    Inherits BriteVex.BASE.TARTBOMSTBase

    Public ReadOnly Property ImagePath As String
        Get
            ' Pack URI into a resource folder. Table and code appear twice, once as the folder and
            ' once in the file name. Example: table ART and code 12 give
            ' /AlvoLix02S;component/Images/ART_12/ART_12_16_16_32.png.
            Return String.Format("/AlvoLix02S;component/Images/{0}_{1}/{2}_{3}_16_16_32.png", Me.fldPointerTable, Me.fldPointerCd, Me.fldPointerTable, Me.fldPointerCd)
        End Get
    End Property
    Private pvArticName As String
    Public Property ArticName As String
        Get
            Return Me.pvArticName
        End Get
        Set(ByVal value As String)
            Me.pvArticName = value
            MyBase.NotifyPropertyChanged("ArticName")
        End Set
    End Property
    Private pvCanCopy As Boolean
    Public Property CanCopy As Boolean
        Get
            Return Me.pvCanCopy
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanCopy = value
            MyBase.NotifyPropertyChanged("CanCopy")
        End Set
    End Property
    Private pvCanDelete As Boolean
    Public Property CanDelete As Boolean
        Get
            Return Me.pvCanDelete
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanDelete = value
            MyBase.NotifyPropertyChanged("CanDelete")
        End Set
    End Property
    Private pvCanEdit As Boolean
    Public Property CanEdit As Boolean
        Get
            Return Me.pvCanEdit
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanEdit = value
            MyBase.NotifyPropertyChanged("CanEdit")
        End Set
    End Property
    Private pvIsActive As Boolean
    Public Property IsActive As Boolean
        Get
            Return Me.pvIsActive
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsActive = value
            MyBase.NotifyPropertyChanged("IsActive")
        End Set
    End Property
    Private pvIsInUse As Boolean
    Public Property IsInUse As Boolean
        Get
            Return Me.pvIsInUse
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsInUse = value
            MyBase.NotifyPropertyChanged("IsInUse")
        End Set
    End Property
    Private pvIsNext As Boolean
    Public Property IsNext As Boolean
        Get
            Return Me.pvIsNext
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsNext = value
            MyBase.NotifyPropertyChanged("IsNext")
        End Set
    End Property
    ''' <summary>
    ''' Base fields are cleared first, then each added flag is reset through its setter so bindings
    ''' see the change. ImagePath needs no reset because it is computed from the base pointer
    ''' fields.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.ArticName = String.Empty
        Me.CanCopy = False
        Me.CanDelete = False
        Me.CanEdit = False
        Me.IsActive = False
        Me.IsInUse = False
        Me.IsNext = False
    End Sub
End Class
End Namespace
