' Adds to the generated TARTREPLI record a global flag, a linked article and two observable
' collections of related replacement rows, and each of these raises a change notification when
' set. Clear resets them together with the inherited state.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPLIExt
    Inherits TARTREPLIBase

    '*** Some Ext property're..
    Private pvIsGlobal As Boolean
    ''' <summary>
    ''' IsGlobal is only stored and announced here; nothing in this class reads it.
    ''' </summary>
    Public Property IsGlobal() As Boolean
      Get
        Return pvIsGlobal
      End Get
      Set(value As Boolean)
        pvIsGlobal = value
        NotifyPropertyChanged("IsGlobal")
      End Set
    End Property

    Private pvTARTArtic As TARTArticExt
    Public Property TARTArtic() As TARTArticExt
      Get
        Return pvTARTArtic
      End Get
      Set(value As TARTArticExt)
        pvTARTArtic = value
        NotifyPropertyChanged("TARTArtic")
      End Set
    End Property

    Private pvTARTREPLICollObsPrevious As TARTREPLICollObsExt
    ''' <summary>
    ''' contains the replacments for the current orignal article
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TARTREPLICollObsPrevious() As TARTREPLICollObsExt
      Get
        Return pvTARTREPLICollObsPrevious
      End Get
      Set(value As TARTREPLICollObsExt)
        pvTARTREPLICollObsPrevious = value
        NotifyPropertyChanged("TARTREPLICollObsPrevious")
      End Set
    End Property

    Private pvTARTREPLICollObsReplacements As TARTREPLICollObsExt
    ''' <summary>
    ''' contains the origonal article related to the current article
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TARTREPLICollObsReplacements() As TARTREPLICollObsExt
      Get
        Return pvTARTREPLICollObsReplacements
      End Get
      Set(value As TARTREPLICollObsExt)
        pvTARTREPLICollObsReplacements = value
        NotifyPropertyChanged("TARTREPLICollObsReplacements")
      End Set
    End Property

    ''' <summary>
    ''' Calls the base Clear first, then gives each extension property a new empty instance instead
    ''' of Nothing, so callers can use TARTArtic and both collections right after a Clear without
    ''' null checks; each assignment goes through its setter and raises its own notification.
    ''' </summary>
    Public Overrides Sub Clear()
      MyBase.Clear()
      TARTArtic = New TARTArticExt
      TARTREPLICollObsPrevious = New TARTREPLICollObsExt
      TARTREPLICollObsReplacements = New TARTREPLICollObsExt
      IsGlobal = False
    End Sub


  End Class
End Namespace
