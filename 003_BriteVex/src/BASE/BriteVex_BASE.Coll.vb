Imports System.Collections.ObjectModel

' Collection bases of records whose Base is in BASE, and the bases of the records EXT names
' but whose fields no code holds (a Clear to override, and plain collections).
Namespace BASE

<Serializable()> _
Public Class TARTARTIHCollBase
    Inherits Collection(Of EXT.TARTArtihExt)

    Public Overridable Function ShallowClone() As Collection(Of EXT.TARTArtihExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TARTArtihExt)
        Dim lvColl As New EXT.TARTArtihCollExt
        For Each lvItem As EXT.TARTArtihExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTArtihExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTArtihCollExt
        Dim lvItem As EXT.TARTArtihExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTArtihExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTArtihCollExt)
    End Function

End Class


<Serializable()> _
Public Class TARTARTIHCollObsBase
    Inherits ObservableCollection(Of EXT.TARTArtihExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTArtihExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTArtihExt)
        Dim lvColl As New EXT.TARTArtihCollObsExt
        For Each lvItem As EXT.TARTArtihExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTArtihExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTArtihCollObsExt
        Dim lvItem As EXT.TARTArtihExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTArtihExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTArtihCollObsExt)
    End Function

End Class


<Serializable()> _
Public Class TARTGRPIDCollBase
    Inherits Collection(Of EXT.TARTGRPIDExt)

    Public Overridable Function ShallowClone() As Collection(Of EXT.TARTGRPIDExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TARTGRPIDExt)
        Dim lvColl As New EXT.TARTGRPIDCollExt
        For Each lvItem As EXT.TARTGRPIDExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTGRPIDExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTGRPIDCollExt
        Dim lvItem As EXT.TARTGRPIDExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTGRPIDExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTGRPIDCollExt)
    End Function

End Class


<Serializable()> _
Public Class TARTGRPIDCollObsBase
    Inherits ObservableCollection(Of EXT.TARTGRPIDExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTGRPIDExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTGRPIDExt)
        Dim lvColl As New EXT.TARTGRPIDCollObsExt
        For Each lvItem As EXT.TARTGRPIDExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTGRPIDExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTGRPIDCollObsExt
        Dim lvItem As EXT.TARTGRPIDExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTGRPIDExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTGRPIDCollObsExt)
    End Function

End Class


<Serializable()> _
Public Class TARTNAMXXCollObsBase
    Inherits ObservableCollection(Of EXT.TARTNAMXXExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTNAMXXExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTNAMXXExt)
        Dim lvColl As New EXT.TARTNAMXXCollObsExt
        For Each lvItem As EXT.TARTNAMXXExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTNAMXXExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTNAMXXCollObsExt
        Dim lvItem As EXT.TARTNAMXXExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTNAMXXExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTNAMXXCollObsExt)
    End Function

End Class


<Serializable()> _
Public Class TARTPURCOCollBase
    Inherits Collection(Of EXT.TARTPURCOExt)

    Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPURCOExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TARTPURCOExt)
        Dim lvColl As New EXT.TARTPURCOCollExt
        For Each lvItem As EXT.TARTPURCOExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTPURCOExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTPURCOCollExt
        Dim lvItem As EXT.TARTPURCOExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTPURCOExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTPURCOCollExt)
    End Function

End Class


<Serializable()> _
Public Class TARTPURCOCollObsBase
    Inherits ObservableCollection(Of EXT.TARTPURCOExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTPURCOExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTPURCOExt)
        Dim lvColl As New EXT.TARTPURCOCollObsExt
        For Each lvItem As EXT.TARTPURCOExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTPURCOExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTPURCOCollObsExt
        Dim lvItem As EXT.TARTPURCOExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTPURCOExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTPURCOCollObsExt)
    End Function

End Class


<Serializable()> _
Public Class TARTPACKUCollBase
    Inherits Collection(Of EXT.TARTPackuExt)

    Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPackuExt)
        Return MemberwiseClone()
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TARTPackuExt)
        Dim lvColl As New EXT.TARTPackuCollExt
        For Each lvItem As EXT.TARTPackuExt In Me
            lvColl.Add(lvItem.DeepClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are joined with "|#|"; an empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvString As String = String.Empty
        For Each lvItem As EXT.TARTPackuExt In Me
            lvString &= lvItem.Serialize() & "|#|"
        Next
        If lvString.Length > 3 Then lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    ''' <summary>
    ''' Appends the parsed items to the ones already held.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTPackuCollExt
        Dim lvItem As EXT.TARTPackuExt
        For Each lvValue As String In Split(pString, "|#|")
            lvItem = New EXT.TARTPackuExt
            lvItem.Deserialize(lvValue)
            Me.Add(lvItem)
        Next
        Return CType(CObj(Me), EXT.TARTPackuCollExt)
    End Function

End Class


<Serializable()> _
Public Class TARTPACKUBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

    Public Overridable Function DeepClone() As EXT.TARTPackuExt
        Return New EXT.TARTPackuExt
    End Function

    Public Overridable Function Serialize() As String
        Return String.Empty
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTPackuExt
        Return CType(CObj(Me), EXT.TARTPackuExt)
    End Function

End Class


<Serializable()> _
Public Class TARTCATEG00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTCATEG00CollBase
    Inherits Collection(Of EXT.TARTCateg00Ext)
End Class


<Serializable()> _
Public Class TARTCATEG00CollObsBase
    Inherits ObservableCollection(Of EXT.TARTCateg00Ext)
End Class


<Serializable()> _
Public Class TARTCATMEBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTCATMECollBase
    Inherits Collection(Of EXT.TARTCatmeExt)
End Class


<Serializable()> _
Public Class TARTCATMECollObsBase
    Inherits ObservableCollection(Of EXT.TARTCatmeExt)
End Class


<Serializable()> _
Public Class TARTPACKQBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTPACKQCollBase
    Inherits Collection(Of EXT.TARTPACKQExt)
End Class


<Serializable()> _
Public Class TARTPACKQCollObsBase
    Inherits ObservableCollection(Of EXT.TARTPACKQExt)
End Class


<Serializable()> _
Public Class TARTPackhBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTPackhCollBase
    Inherits Collection(Of EXT.TARTPackhExt)
End Class


<Serializable()> _
Public Class TARTPackt00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTPackt00CollBase
    Inherits Collection(Of EXT.TARTPackt00Ext)
End Class


<Serializable()> _
Public Class TARTARTITWTBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTARTITWTCollBase
    Inherits Collection(Of EXT.TARTArtitwtExt)
End Class


<Serializable()> _
Public Class TARTARTITWTCollObsBase
    Inherits ObservableCollection(Of EXT.TARTArtitwtExt)
End Class


<Serializable()> _
Public Class TARTArtiTBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTArtiTCollBase
    Inherits Collection(Of EXT.TARTArtiTExt)
End Class


<Serializable()> _
Public Class TARTIMHDR00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTIMHDR00CollBase
    Inherits Collection(Of EXT.TARTIMHDR00Ext)
End Class


<Serializable()> _
Public Class TARTIMHDR00CollObsBase
    Inherits ObservableCollection(Of EXT.TARTIMHDR00Ext)
End Class


End Namespace
