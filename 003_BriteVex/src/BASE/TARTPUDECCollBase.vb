' Two collection bases for TARTPUDECExt items, one plain and one observable, that give the same
' cloning and text round trip. Serialize calls each item's own Serialize and joins the results
' with "|#|". Deserialize splits on that marker and hands each piece to a new item's Deserialize,
' so the item format decides whether a piece may itself contain the marker. Both clone methods
' build the matching Ext collection type rather than a base instance.
Imports System.Collections.ObjectModel
Imports LyGLB00B.BASE

Namespace BASE
    <Serializable()> _
    Public Class TARTPUDECCollBase
        Inherits Collection(Of EXT.TARTPUDECExt)
#Region " Class Code"

#Region " Clone Methods "
        ''' <summary>
        ''' The copy has its own underlying item list holding the same items, so adding or removing
        ''' through either one is not seen by the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPUDECExt)
            Dim resCollTARTPUDECExt As New EXT.TARTPUDECCollExt
            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resCollTARTPUDECExt.Add(itemTARTPUDECExt)
            Next
            Return resCollTARTPUDECExt
        End Function

        ''' <summary>
        ''' Each item's own DeepClone makes the copy, so how deep the copy goes is decided by
        ''' TARTPUDECExt and not here.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTPUDECExt)
            Dim resCollTARTPUDECExt As New EXT.TARTPUDECCollExt
            Dim resTARTPUDECExt As EXT.TARTPUDECExt

            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resTARTPUDECExt = New EXT.TARTPUDECExt
                resTARTPUDECExt = itemTARTPUDECExt.DeepClone
                resCollTARTPUDECExt.Add(resTARTPUDECExt)
            Next

            Return resCollTARTPUDECExt

        End Function
#End Region

#Region " Serialize & Deserialize Methods"
        ''' <summary>
        ''' Items are written in index order. An empty collection gives an empty string, which
        ''' Deserialize reads back as no items. With items A and B the loop builds "A|#|B|#|" and
        ''' the trim leaves "A|#|B".
        ''' </summary>
        Public Function Serialize() As String
            Dim resTARTPUDECExt As String = String.Empty
            Dim resColl As String = String.Empty

            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resTARTPUDECExt = itemTARTPUDECExt.Serialize
                resColl = resColl & resTARTPUDECExt & "|#|"
            Next

            'remove last '|#|' if present
            If resColl.Length > 3 Then
                resColl = resColl.Remove(resColl.Length - 3)
            End If

            Return resColl

        End Function

        ''' <summary>
        ''' Parsed items are appended after any items already held, so calling this on a non-empty
        ''' collection keeps the old ones. The returned value is this same instance, and returning
        ''' it as TARTPUDECCollExt works only when the instance is of that type or derived from it.
        ''' With "A|#|B", two items are added in the order they appear.
        ''' </summary>
        Public Function Deserialize(pString As String) As EXT.TARTPUDECCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim arr1() As String = Split(pString, "|#|")
            Dim resTARTPUDECExt As EXT.TARTPUDECExt

            For Each itemString As String In arr1
                resTARTPUDECExt = New EXT.TARTPUDECExt
                resTARTPUDECExt.Deserialize(itemString)
                Me.Add(resTARTPUDECExt)
            Next

            Return Me

        End Function
#End Region
#End Region

    End Class

    <Serializable()> _
    Public Class TARTPUDECCollObsBase
        Inherits ObservableCollection(Of EXT.TARTPUDECExt)

#Region " Class Code"

#Region " Clone Methods "
        ''' <summary>
        ''' The copy is a new observable collection, so handlers attached to this one's
        ''' CollectionChanged are not attached to the copy, though the items themselves are shared.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTPUDECExt)
            Dim resCollTARTPUDECExt As New EXT.TARTPUDECCollObsExt
            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resCollTARTPUDECExt.Add(itemTARTPUDECExt)
            Next
            Return resCollTARTPUDECExt
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTPUDECExt)
            Dim resCollTARTPUDECExt As New EXT.TARTPUDECCollObsExt
            Dim resTARTPUDECExt As EXT.TARTPUDECExt

            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resTARTPUDECExt = New EXT.TARTPUDECExt
                resTARTPUDECExt = itemTARTPUDECExt.DeepClone
                resCollTARTPUDECExt.Add(resTARTPUDECExt)
            Next

            Return resCollTARTPUDECExt

        End Function
#End Region

#Region " Serialize & Deserialize Methods"
        Public Function Serialize() As String
            Dim resTARTPUDECExt As String = String.Empty
            Dim resColl As String = String.Empty

            For Each itemTARTPUDECExt As EXT.TARTPUDECExt In Me
                resTARTPUDECExt = itemTARTPUDECExt.Serialize
                resColl = resColl & resTARTPUDECExt & "|#|"
            Next

            'remove last '|#|' if present
            If resColl.Length > 3 Then
                resColl = resColl.Remove(resColl.Length - 3)
            End If

            Return resColl

        End Function

        ''' <summary>
        ''' Each Add raises CollectionChanged, so listeners get one notification per parsed item
        ''' rather than one for the whole load.
        ''' </summary>
        Public Function Deserialize(pString As String) As EXT.TARTPUDECCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim arr1() As String = Split(pString, "|#|")
            Dim resTARTPUDECExt As EXT.TARTPUDECExt

            For Each itemString As String In arr1
                resTARTPUDECExt = New EXT.TARTPUDECExt
                resTARTPUDECExt.Deserialize(itemString)
                Me.Add(resTARTPUDECExt)
            Next

            Return Me

        End Function
#End Region
#End Region

    End Class
End Namespace
