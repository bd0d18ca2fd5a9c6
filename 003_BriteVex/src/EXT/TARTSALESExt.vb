Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  ''' <summary>
  ''' Adds a version number and version date to TARTSALESBase; each setter stores the value and then
  ''' raises a change notification with the property's name, and Clear resets both after the base
  ''' reset.
  ''' </summary>
  <Serializable()> _
  Public Class TARTSALESExt
    Inherits TARTSALESBase


#Region "58 Property Definitions"

    Private pvVersion As Integer
    Public Property Version() As Integer
      Get
        Return pvVersion
      End Get
      Set(ByVal value As Integer)
        pvVersion = value
        ' The string must stay equal to the property name, so renaming the property means changing
        ' it here too.
        NotifyPropertyChanged("Version")
      End Set
    End Property

    Private pvVersionDate As DateTime
    Public Property VersionDate() As DateTime
      Get
        Return pvVersionDate
      End Get
      Set(ByVal value As DateTime)
        pvVersionDate = value
        NotifyPropertyChanged("VersionDate")
      End Set
    End Property

#End Region

    Public Overrides Sub Clear()
      ' Base state is cleared first; the assignments below go through the setters, so each reset
      ' also raises its notification.
      MyBase.Clear()
      ' These are the type defaults, 0 and DateTime.MinValue, the same values a new instance
      ' starts with.
      Version = 0
      VersionDate = DateTime.MinValue
    End Sub

  End Class
End Namespace
