' Extends the generated article group record with data for a tree view: an image, count texts, the
' group's articles, its child groups and a linked EvdeTec.EXT.TBASTreet00Ext object. ImageSource
' is derived from ImageUri, so setting the URI notifies both. Clear puts display placeholders and
' new empty objects in place. DeepClone then copies the whole subtree by cloning each article and
' recursing into each child group.
Namespace EXT
'''<summary>
'''  TARTGroupCollExt
''' </summary>
Public Class TARTGroupCollExt
    Inherits BriteVex.BASE.TARTGROUPCollBase

End Class
Public Class TARTGroupCollObsExt
    Inherits BriteVex.BASE.TARTGROUPCollObsBase

End Class
'''<summary>
'''  TARTGroupExt
''' </summary>
Public Class TARTGroupExt
    Inherits BriteVex.BASE.TARTGROUPBase

    Private pvImageUri As Uri
    Public Property ImageUri As Uri
        Get
            Return Me.pvImageUri
        End Get
        Set(ByVal value As Uri)
            Me.pvImageUri = value
            MyBase.NotifyPropertyChanged("ImageUri")
            ' ImageSource is computed from ImageUri, so its binding is told to read it again.
            MyBase.NotifyPropertyChanged("ImageSource")
        End Set
    End Property
    ''' <summary>
    ''' Builds a new BitmapImage on every read. With no URI the image is returned uninitialised and
    ''' shows nothing. IgnoreImageCache makes WPF load from the URI again instead of reusing a
    ''' cached bitmap for the same address. OnLoad reads the full image during EndInit, so the
    ''' source is not held open afterwards.
    ''' </summary>
    Public ReadOnly Property ImageSource As System.Windows.Media.ImageSource
        Get
            Dim Lv As New System.Windows.Media.Imaging.BitmapImage()
            If Me.ImageUri IsNot Nothing Then
                Lv.BeginInit()
                Lv.CreateOptions = Windows.Media.Imaging.BitmapCreateOptions.IgnoreImageCache
                Lv.CacheOption = Windows.Media.Imaging.BitmapCacheOption.OnLoad
                Lv.UriSource = Me.ImageUri
                Lv.EndInit()
            End If
            Return Lv
        End Get
    End Property

    Private pvPropertyCount As String
    Public Property PropertyCount As String
        Get
            Return Me.pvPropertyCount
        End Get
        Set(ByVal value As String)
            Me.pvPropertyCount = value
            MyBase.NotifyPropertyChanged("PropertyCount")
        End Set
    End Property
    Private pvChildrenCount As String
    Public Property ChildrenCount As String
        Get
            Return Me.pvChildrenCount
        End Get
        Set(ByVal value As String)
            Me.pvChildrenCount = value
            MyBase.NotifyPropertyChanged("ChildrenCount")
        End Set
    End Property

    Private pvTARTArticColl As TARTArticCollExt
    Public Property TARTArticColl As TARTArticCollExt
        Get
            Return Me.pvTARTArticColl
        End Get
        Set(ByVal value As TARTArticCollExt)
            Me.pvTARTArticColl = value
            MyBase.NotifyPropertyChanged("TARTArticColl")
        End Set
    End Property
    Private pvTARTGroupColl As TARTGroupCollExt
    Public Property TARTGroupColl As TARTGroupCollExt
        Get
            Return Me.pvTARTGroupColl
        End Get
        Set(ByVal value As TARTGroupCollExt)
            Me.pvTARTGroupColl = value
            MyBase.NotifyPropertyChanged("TARTGroupColl")
        End Set
    End Property
    Private pvTBASTreet00 As EvdeTec.EXT.TBASTreet00Ext
    Public Property TBASTreet00 As EvdeTec.EXT.TBASTreet00Ext
        Get
            Return Me.pvTBASTreet00
        End Get
        Set(ByVal value As EvdeTec.EXT.TBASTreet00Ext)
            Me.pvTBASTreet00 = value
            MyBase.NotifyPropertyChanged("TBASTreet00")
        End Set
    End Property


    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Counts are kept as display text, and '-' and '0/0' are the empty placeholders. The three
        ' object properties get new empty instances rather than Nothing, which DeepClone depends
        ' on when it iterates the collections and calls TBASTreet00.DeepClone.
        Me.PropertyCount = "-"
        Me.ChildrenCount = "0/0"
        Me.ImageUri = Nothing
        Me.TARTArticColl = New TARTArticCollExt
        Me.TARTGroupColl = New TARTGroupCollExt
        Me.TBASTreet00 = New EvdeTec.EXT.TBASTreet00Ext

    End Sub
    ''' <summary>
    ''' The base clone supplies the table fields, and the added texts and URI are copied on top; the
    ''' Uri reference is shared, not duplicated. Articles are cloned one by one and child groups by
    ''' a recursive call. A group with two subgroups, each holding three articles, therefore yields
    ''' a separate tree of the same shape.
    ''' </summary>
    Public Overrides Function DeepClone() As TARTGroupExt
        Dim LvSelf As New TARTGroupExt

        Dim LvResult As New TARTGroupExt

        LvSelf = MyBase.DeepClone()
        LvSelf.PropertyCount = Me.PropertyCount
        LvSelf.ChildrenCount = Me.ChildrenCount
        LvSelf.ImageUri = Me.ImageUri

        For Each LvArtic As TARTArticExt In Me.TARTArticColl
            Dim LvItem As New TARTArticExt
            LvItem = LvArtic.DeepClone
            LvSelf.TARTArticColl.Add(LvItem)
        Next

        For Each LvTARTGroup As TARTGroupExt In Me.TARTGroupColl
            LvResult = New TARTGroupExt
            LvResult = LvTARTGroup.DeepClone
            LvSelf.TARTGroupColl.Add(LvResult)
        Next

        LvSelf.TBASTreet00 = Me.TBASTreet00.DeepClone

        Return LvSelf
    End Function


End Class
End Namespace
