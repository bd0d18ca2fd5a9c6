Imports System.Collections.ObjectModel

Namespace BASE
    ''' <summary>
    ''' Records are joined with "|#|", and each record encodes its own fields, so no field text may
    ''' contain "|#|".
    ''' </summary>
    <Serializable()> Public Class TARTSTATSCollBase
        Inherits Collection(Of BriteVex.EXT.TARTSTATSExt)

        ''' <summary>
        ''' MemberwiseClone copies only the wrapper, so the clone shares the inner item list; adding
        ''' or removing through either shows in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTSTATSExt)
            Return DirectCast(Me.MemberwiseClone(), Collection(Of BriteVex.EXT.TARTSTATSExt))
        End Function

        ''' <summary>
        ''' Each record is copied through its own DeepClone, so the result holds new record objects
        ''' in the same order.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTSTATSExt)
            Dim newCollection As New EXT.TARTSTATSCollExt
            For Each obj As BriteVex.EXT.TARTSTATSExt In Me
                Dim newObj As BriteVex.EXT.TARTSTATSExt = New BriteVex.EXT.TARTSTATSExt
                newObj = obj.DeepClone()
                newCollection.Add(newObj)
            Next obj
            Return newCollection
        End Function

        Public Function Serialize() As String
            Dim lvString As String = String.Empty
            Dim lvReturn As String = String.Empty

            For Each lvObject As EXT.TARTSTATSExt In Me
                lvString = ""
                lvString = lvObject.Serialize()
                lvReturn += lvString + "|#|"
            Next
            ' Drops the trailing "|#|": records "a" and "b" give "a|#|b|#|", which becomes
            ' "a|#|b". An empty collection gives an empty string.
            If lvReturn.Length > 3 Then lvReturn = lvReturn.Remove(lvReturn.Length - 3)
            Return lvReturn
        End Function

        ''' <summary>
        ''' Appends to the items already present instead of replacing them, and returns this same
        ''' collection.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTSTATSCollExt
            Dim lvCommaList() As String = Split(pString, "|#|")
            Dim lvObject As EXT.TARTSTATSExt
            For Each record As String In lvCommaList
                lvObject = New EXT.TARTSTATSExt
                lvObject.Deserialize(record)
                Me.Add(lvObject)
            Next
            Return Me
        End Function
    End Class

    <Serializable()> Public Class TARTSTATSCollObsBase
        Inherits ObservableCollection(Of BriteVex.EXT.TARTSTATSExt)

        ''' <summary>
        ''' The copied wrapper also keeps the same CollectionChanged handlers as well as the same
        ''' item list.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTSTATSExt)
            Return DirectCast(Me.MemberwiseClone(), ObservableCollection(Of BriteVex.EXT.TARTSTATSExt))
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTSTATSExt)
            Dim newCollection As New EXT.TARTSTATSCollObsExt
            For Each obj As BriteVex.EXT.TARTSTATSExt In Me
                Dim newObj As BriteVex.EXT.TARTSTATSExt = New BriteVex.EXT.TARTSTATSExt
                newObj = obj.DeepClone()
                newCollection.Add(newObj)
            Next obj
            Return newCollection
        End Function
        Public Function Serialize() As String
            Dim lvString As String = String.Empty
            Dim lvReturn As String = String.Empty

            For Each lvObject As EXT.TARTSTATSExt In Me
                lvString = ""
                lvString = lvObject.Serialize()
                lvReturn += lvString + "|#|"
            Next
            If lvReturn.Length > 3 Then lvReturn = lvReturn.Remove(lvReturn.Length - 3)
            Return lvReturn
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTSTATSCollObsExt
            Dim lvCommaList() As String = Split(pString, "|#|")
            Dim lvObject As EXT.TARTSTATSExt
            For Each record As String In lvCommaList
                lvObject = New EXT.TARTSTATSExt
                lvObject.Deserialize(record)
                ' Each Add raises a CollectionChanged event.
                Me.Add(lvObject)
            Next
            Return Me
        End Function

    End Class
End Namespace
