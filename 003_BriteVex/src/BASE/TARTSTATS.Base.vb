' Two list types for TARTSTATSExt records, one a plain Collection and one an ObservableCollection,
' can each copy themselves and turn their items into one text string and back. Serialize asks each
' record for its own text and joins the pieces with "|#|". Deserialize splits on the same marker
' and passes each piece to a fresh record's Deserialize. Because of this, the record's text format
' must never contain "|#|". The clone methods build the matching EXT collection type rather than a
' base instance.
Imports System.Collections.ObjectModel

Namespace BASE
    <Serializable()> Public Class TARTSTATSCollBase
        Inherits Collection(Of BriteVex.EXT.TARTSTATSExt)

        ''' <summary>
        ''' The clone has its own inner item list holding the same records; adding or removing
        ''' through either does not show in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTSTATSExt)
            Dim newCollection As New EXT.TARTSTATSCollExt
            For Each obj As BriteVex.EXT.TARTSTATSExt In Me
                newCollection.Add(obj)
            Next obj
            Return newCollection
        End Function

        Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTSTATSExt)
            Dim newCollection As New EXT.TARTSTATSCollExt
            ' Each item is copied through its own DeepClone, so editing a record in the copy
            ' leaves the record in this list untouched.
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
            ' Only the final marker is dropped. With items A and B the loop builds "A|#|B|#|", and
            ' the trim leaves "A|#|B". With no items the text stays empty.
            If lvReturn.Length > 3 Then lvReturn = lvReturn.Remove(lvReturn.Length - 3)
            Return lvReturn
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTSTATSCollExt
            ' Nothing or empty text adds no records. Parsed records are appended after any items
            ' already held, so existing contents are kept. Returning Me as the derived type
            ' succeeds only when this instance really is a TARTSTATSCollExt.
            If String.IsNullOrEmpty(pString) Then Return Me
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
        ''' The copy has its own item list and none of the CollectionChanged handlers.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTSTATSExt)
            Dim newCollection As New EXT.TARTSTATSCollObsExt
            For Each obj As BriteVex.EXT.TARTSTATSExt In Me
                newCollection.Add(obj)
            Next obj
            Return newCollection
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
        ''' <summary>
        ''' Produces the same joined format as the plain collection, so text from either list type
        ''' can be read back by the other.
        ''' </summary>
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
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvCommaList() As String = Split(pString, "|#|")
            Dim lvObject As EXT.TARTSTATSExt
            For Each record As String In lvCommaList
                lvObject = New EXT.TARTSTATSExt
                lvObject.Deserialize(record)
                ' Each Add raises its own CollectionChanged event, so a string of n records
                ' notifies listeners n times.
                Me.Add(lvObject)
            Next
            Return Me
        End Function

    End Class
End Namespace
