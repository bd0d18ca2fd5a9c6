' Extends the log entry base with per-category counters, an image for the log type, and a
' write-only exception setter that copies an exception's details into the base's string fields.
' The image properties raise change notifications through the base's NotifyPropertyChanged. Clear
' resets the images after the base clears its own state.
Imports WellaVan.BASE



Namespace EXT
  Public Class TGLBLogExt

    Inherits TGLBLogBase

#Region " Member Variables "

    'TypesImage
    Private pvTypeImageSource As System.Windows.Media.ImageSource
    Private pvTypeImageUrl As String

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Plain counters, one per log category. This class neither fills nor totals them, so callers
    ''' must set every value themselves.
    ''' </summary>
    Public Property CountTotal As Integer
    Public Property CountUndefined As Integer
    Public Property CountException As Integer
    Public Property CountError As Integer
    Public Property CountWarning As Integer
    Public Property CountInformation As Integer
    Public Property CountMessage As Integer
    Public Property CountTrace As Integer
    Public Property CountDebug As Integer

    Public Property CountStatTotal As Integer
    Public Property CountStat As Integer
    Public Property CountTranslation As Integer

#End Region

#Region " Configuration Property - fldException "

    ''' <summary>
    ''' Flattens an exception into string fields and maps each null part to an empty string. For a
    ''' null exception only fldExMessage gets a note, and the inner, source and stack trace fields
    ''' keep whatever values they held before.
    ''' </summary>
    Public WriteOnly Property fldException() As System.Exception

      Set(pValue As Exception)
        If pValue IsNot Nothing Then

          If pValue.InnerException IsNot Nothing Then
            ' ToString on the inner exception gives its type, message and stack trace together,
            ' not just the message.
            fldExInner = pValue.InnerException.ToString
          Else
            fldExInner = String.Empty
          End If

          If pValue.Message IsNot Nothing Then
            fldExMessage = pValue.Message.ToString
          Else
            fldExMessage = String.Empty
          End If

          If pValue.Source IsNot Nothing Then
            fldExSource = pValue.Source
          Else
            fldExSource = String.Empty
          End If
          If pValue.StackTrace IsNot Nothing Then
            fldExStackTrace = pValue.StackTrace
          Else
            fldExStackTrace = String.Empty
          End If
        Else
          fldExMessage = "Exception was nothing when assigning it to fldException."
        End If
      End Set

    End Property

#End Region

#Region " Properties - TypesImage"

    Public Property TypeImageSource() As System.Windows.Media.ImageSource
      Get
        Return pvTypeImageSource
      End Get
      Set(ByVal pValue As System.Windows.Media.ImageSource)
        pvTypeImageSource = pValue
        ' The notification names the property by a literal string, so renaming the property means
        ' updating this string too.
        NotifyPropertyChanged("TypeImageSource")
      End Set
    End Property

    Public Property TypeImageUrl() As String
      Get
        Return pvTypeImageUrl
      End Get
      Set(ByVal pValue As String)
        pvTypeImageUrl = pValue
        NotifyPropertyChanged("TypeImageUrl")
      End Set
    End Property

    Public Overrides Property fldTypeCd As String
      Get
        Return MyBase.fldTypeCd
      End Get
      Set(ByVal pValue As String)
        MyBase.fldTypeCd = pValue
        If pValue <> String.Empty Then
        End If
      End Set
    End Property

#End Region

#Region " Public Constructor "

    ''' <summary>
    ''' Each constructor passes its arguments unchanged to the matching base constructor.
    ''' </summary>
    Public Sub New()
      MyBase.New()

    End Sub

    Public Sub New(pException As Exception)
      MyBase.New(pException)

    End Sub

    Public Sub New(pLogTypeCd As String, pMessage As String)
      MyBase.new(pLogTypeCd, pMessage)
    End Sub

    ''' <summary>
    ''' Constructor for Exceptions of Type GLBException
    ''' </summary>
    ''' <param name="pLogException"></param>
    ''' <remarks></remarks>
    Public Sub New(pLogException As GLBExceptionBase)
      MyBase.new(pLogException)

    End Sub

#End Region

#Region " Public Clear Method "

    ''' <summary>
    ''' Clears the base state first. It then resets both image fields through their setters, so each
    ''' reset raises a change notification.
    ''' </summary>
    Public Overrides Sub Clear()
      MyBase.Clear()

      Me.TypeImageSource = Nothing
      Me.TypeImageUrl = String.Empty

    End Sub

#End Region

  End Class

End Namespace
