' Holds a three-string record whose setters each report the changed property name through the base
' class. Clear empties all three fields through those setters. The two collection classes offer
' only ShallowClone, which fills a new collection with the same item references, so the items are
' shared while the lists themselves stay independent.
Imports WellaVan
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE
Public Class TARTRelahBase
    Inherits GLBTypeBase

    Private pvParentPointerCd As String
    Private pvPointerCd As String
    Private pvDummy20 As String

    Public Property fldParentPointerCd() As String
        Get
            Return pvParentPointerCd
        End Get
        Set(ByVal value As String)
            pvParentPointerCd = value
            MyBase.NotifyPropertyChanged("fldParentPointerCd")
        End Set
    End Property

    Public Property fldPointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            MyBase.NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    Public Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(ByVal value As String)
            pvDummy20 = value
            MyBase.NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    Public Overrides Sub Clear()
        fldParentPointerCd = String.Empty
        fldPointerCd = String.Empty
        fldDummy20 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies the three string references without notifying. DirectCast throws
    ''' InvalidCastException unless this instance is a TARTRelahExt.
    ''' </summary>
    Public Overridable Function ShallowClone() As TARTRelahExt
        Return DirectCast(Me.MemberwiseClone(), TARTRelahExt)
    End Function

End Class
Public Class TARTRelahCollBase
    Inherits System.Collections.ObjectModel.Collection(Of TARTRelahExt)

    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TARTRelahExt)
        Dim lvCollection As New TARTRelahCollExt
        For Each lvEntity As TARTRelahExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

End Class
Public Class TARTRelahCollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TARTRelahExt)

    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTRelahExt)
        ' The copy is created as a TARTRelahCollObsBase, and each Add into it raises
        ' CollectionChanged on that new collection.
        Dim lvCollection As New TARTRelahCollObsBase
        For Each lvEntity As TARTRelahExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

End Class
End Namespace
