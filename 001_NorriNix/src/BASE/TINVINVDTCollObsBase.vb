Imports System.Collections.ObjectModel

Namespace BASE
<Serializable> _
Public Class TINVINVDTCollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVInvdtExt)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub

#End Region
#Region "Framework required procedures"
    ''' <summary>
    ''' The copy is a new TINVInvdtCollObsExt holding the same item references. Adding or removing
    ''' items affects only one collection, but editing an item shows through both.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TINVInvdtExt)
        Dim retColl As EXT.TINVInvdtCollObsExt = New EXT.TINVInvdtCollObsExt()
        For Each item As EXT.TINVInvdtExt In Me
            retColl.Add(item)
        Next
        Return retColl
    End Function
    ''' <summary>
    ''' Each element is copied by its own DeepClone, so the result shares no item objects with this
    ''' collection. How deep each copy goes is up to TINVInvdtExt.DeepClone.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TINVInvdtExt)
        Dim retColl As EXT.TINVInvdtCollObsExt = New EXT.TINVInvdtCollObsExt()
        Dim loObj As EXT.TINVInvdtExt
        For Each item As EXT.TINVInvdtExt In Me
            loObj = New EXT.TINVInvdtExt
            loObj = item.DeepClone()
            retColl.Add(loObj)
        Next
        Return retColl
    End Function
#End Region
#Region "Specific object collection functions & procedures"
    ''' <summary>
    ''' Items are joined with "|#|", and the trailing separator is cut only when the text is longer
    ''' than three characters, so an empty collection gives "". Example: items "a" and "b" build
    ''' "a|#|b|#|", which is trimmed to "a|#|b".
    ''' </summary>
    Public Function Serialize() As String
        Dim ctmp As String = String.Empty
        Dim retStr As String = String.Empty
        For Each item As EXT.TINVInvdtExt In Me
            ctmp = item.Serialize()
            retStr += ctmp + "|#|"
        Next item
        If retStr.Length > 3 Then
            retStr = retStr.Remove(retStr.Length - 3)
        End If
        Return retStr
    End Function
    ''' <summary>
    ''' Parsed items are added after whatever the collection already holds, not in place of it. The
    ''' final cast needs this instance to be a TINVInvdtCollObsExt at run time, or it throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function Deserialize(pString As String) As EXT.TINVInvdtCollObsExt
        Dim ctmp() As String = Split(pString, "|#|")
        Dim loItem As EXT.TINVInvdtExt
        For Each item As String In ctmp
            ' Visual Basic Split returns one empty piece for empty input, so this skip stops ""
            ' (and empty gaps between separators) from creating blank items.
            If item.Length = 0 Then Continue For
            loItem = New EXT.TINVInvdtExt
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        Return CType(CObj(Me), EXT.TINVInvdtCollObsExt)
    End Function
#End Region
End Class
End Namespace
