' Extends the generated replacement record with the linked article and with the names of the
' article and its replacement. These values are reset in Clear and carried into DeepClone.
Imports BriteVex.BASE

Namespace EXT

  Public Class TARTReplaExt
    Inherits TARTREPLABase


    Private pvTARTArtic As TARTArticExt
    Public Property TARTArtic As TARTArticExt
      Get
        Return pvTARTArtic
      End Get
      Set(ByVal value As TARTArticExt)
        pvTARTArtic = value
        NotifyPropertyChanged("TARTArtic")
      End Set
    End Property

    Private pvArticleName As String
    ''' <summary>
    ''' that can be given by the user but mal be derived from TARTArtic itself, in that case ArtilceName = TARTArtic.Name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ArticleName As String
      Get
        Return pvArticleName
      End Get
      Set(ByVal value As String)
        pvArticleName = value
        NotifyPropertyChanged("ArticleName")
      End Set
    End Property

    Private pvReplacementArticleName As String
    Public Property ReplacementArticleName As String
      Get
        Return pvReplacementArticleName
      End Get
      Set(ByVal value As String)
        pvReplacementArticleName = value
        NotifyPropertyChanged("ReplacementArticleName")
      End Set
    End Property

    ''' <summary>
    ''' Base state is cleared first; the extension fields then become an empty article and empty
    ''' strings rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
      MyBase.Clear()
      TARTArtic = New TARTArticExt
      ArticleName = String.Empty
      ReplacementArticleName = String.Empty
    End Sub


    ''' <summary>
    ''' Clones the base part through MyBase.DeepClone and copies the three extension values onto the
    ''' result; TARTArtic is assigned by reference, so the clone and the original share one article
    ''' instance and changes to it show in both.
    ''' </summary>
    Public Overrides Function DeepClone() As TARTReplaExt
      Dim vReplaExt As TARTReplaExt

      vReplaExt = MyBase.DeepClone
      vReplaExt.TARTArtic = TARTArtic
      vReplaExt.ArticleName = ArticleName
      vReplaExt.ReplacementArticleName = ReplacementArticleName
      Return vReplaExt
    End Function

  End Class
End Namespace
