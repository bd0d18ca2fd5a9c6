' Adds a CurrentVersion integer to the generated TARTTRANS record; its setter stores the value and
' raises a change notification on every assignment, even when the value is unchanged.
Imports System.Xml.Serialization
Imports BriteVex.BASE


Namespace EXT
  <Serializable()> _
  Public Class TARTTransExt
    Inherits TARTTRANSBase


#Region "50PropertiesDefinitions"

    Private pvCurrentVersion As Integer
    Public Property CurrentVersion() As Integer
      Get
        Return pvCurrentVersion
      End Get
      Set(ByVal value As Integer)
        pvCurrentVersion = value
        NotifyPropertyChanged("CurrentVersion")
      End Set
    End Property

#End Region

  End Class

End Namespace
