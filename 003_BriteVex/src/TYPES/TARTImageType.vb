' Holds an image location and a file name for binding. ImageSource builds a new bitmap from
' ImageUri on every read. Setting ImageUri also announces ImageSource, so bound views rebuild the
' picture. Clear goes through both setters, so both notices fire.
Imports WellaVan
Namespace TYPES
<Serializable>
Public Class TARTImageType
    Inherits GLBTypeBase

    Private pvImageSource As Windows.Media.ImageSource
    ReadOnly Property ImageSource() As Windows.Media.ImageSource
        Get
            ' When ImageUri is Nothing, the getter returns this empty, uninitialized bitmap rather
            ' than Nothing.
            Dim retBitMapImage As New Windows.Media.Imaging.BitmapImage
            If ImageUri Is Nothing = False Then
                retBitMapImage.BeginInit()
                retBitMapImage.CreateOptions = Windows.Media.Imaging.BitmapCreateOptions.IgnoreImageCache
                ' With IgnoreImageCache and OnLoad, the file is read completely at EndInit, so a
                ' file replaced on disk shows its new content.
                retBitMapImage.CacheOption = Windows.Media.Imaging.BitmapCacheOption.OnLoad
                retBitMapImage.UriSource = ImageUri
                retBitMapImage.EndInit()
                GC.Collect()
            End If
            Return retBitMapImage
        End Get
    End Property

    Private pvImageUri As Uri
    Property ImageUri() As Uri
        Get
            Return pvImageUri
        End Get
        Set(ByVal value As Uri)
            pvImageUri = value
            NotifyPropertyChanged("ImageUri")
            ' Raised together with ImageUri because ImageSource is derived from it and is not
            ' stored.
            NotifyPropertyChanged("ImageSource")
        End Set
    End Property

    Private pvFileName As String
    Property FileName() As String
        Get
            Return pvFileName
        End Get
        Set(ByVal value As String)
            pvFileName = value
            NotifyPropertyChanged("FileName")
        End Set
    End Property

    Public Overrides Sub Clear()
        ImageUri = Nothing
        FileName = String.Empty
    End Sub
End Class
End Namespace
