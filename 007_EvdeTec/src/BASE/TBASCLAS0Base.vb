Imports System.Collections.ObjectModel
Imports EvdeTec.EXT

Namespace BASE

   ''' <summary>
   ''' Classification record CLAS0, in the generated pattern of TBASTREEH01Base: the fields that are read
   ''' (fldId and fldDescription, as in TBASCLAS0Struct) and Clear.
   ''' </summary>
   <Serializable()> _
   Public Class TBASCLAS0Base
      Inherits WellaVan.GLBTypeBase

      ''' <summary>
      ''' Both fields start at their type defaults, Nothing for the text, while Clear sets
      ''' String.Empty, so a new instance and a cleared one differ.
      ''' </summary>
      Private pvId As Long
      Private pvDescription As String
      ''' <summary>
      ''' Overridable, so an Ext class can replace the getter and setter; the setter calls
      ''' NotifyPropertyChanged with "fldId".
      ''' </summary>
      Public Overridable Property fldId() As Long
         Get
            Return pvId
         End Get
         Set(ByVal Value As Long)
            pvId = Value
            Me.NotifyPropertyChanged("fldId")
         End Set
      End Property
      Public Overridable Property fldDescription() As String
         Get
            Return pvDescription
         End Get
         Set(ByVal Value As String)
            pvDescription = Value
            Me.NotifyPropertyChanged("fldDescription")
         End Set
      End Property

      ''' <summary>
      ''' Assigns through the properties, so Clear makes two NotifyPropertyChanged calls.
      ''' </summary>
      Public Overrides Sub Clear()
         Me.fldId = 0
         Me.fldDescription = String.Empty
      End Sub
   End Class

   ''' <summary>
   ''' Holds TBASClas0Ext items rather than this base, so only the Ext type can be added.
   ''' </summary>
   <Serializable()> _
   Public Class TBASCLAS0CollBase
      Inherits Collection(Of TBASClas0Ext)
   End Class

   <Serializable()> _
   Public Class TBASCLAS0CollObsBase
      Inherits ObservableCollection(Of TBASClas0Ext)
   End Class
End Namespace
