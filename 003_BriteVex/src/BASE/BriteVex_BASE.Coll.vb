Imports System.Collections.ObjectModel

' Bases that EXT names and no file holds: the collections of records whose Base is in BASE, and
' the records whose fields no code holds (a Clear to override, and plain collections).
Namespace BASE

''' <summary>
''' Clear is overridden with an empty body here and in the eight classes that follow, so calling
''' Clear leaves these records as they are.
''' </summary>
<Serializable()> _
Public Class TARTCATEG00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTCATMEBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTPACKQBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

''' <summary>
''' With no fields of their own, these record bases take all their state from WellaVan.GLBTypeBase,
''' and they carry Serializable so they can sit inside serialized graphs.
''' </summary>
<Serializable()> _
Public Class TARTPackhBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTPackt00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTARTITWTBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTArtiTBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

<Serializable()> _
Public Class TARTIMHDR00Base
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

End Class

''' <summary>
''' TARTPACKUCollObsBase clones and serializes its items through these members.
''' </summary>
<Serializable()> _
Public Class TARTPACKUBase
    Inherits WellaVan.GLBTypeBase

    Public Overrides Sub Clear()
    End Sub

    ''' <summary>
    ''' Returns a newly built TARTPackuExt without reading any field of Me, so the clone holds
    ''' whatever a new instance starts with.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTPackuExt
        Return New EXT.TARTPackuExt
    End Function

    ''' <summary>
    ''' Every item serializes to an empty string, whatever its content.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Return String.Empty
    End Function

    ''' <summary>
    ''' pString is not read and the same object comes back; CType throws InvalidCastException when
    ''' Me is not a TARTPackuExt.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTPackuExt
        Return CType(Me, EXT.TARTPackuExt)
    End Function

End Class

''' <summary>
''' The collection bases come in pairs: Collection(Of T) for plain lists, and
''' ObservableCollection(Of T), which raises CollectionChanged on each change, for bound views.
''' </summary>
<Serializable()> Public Class TARTARTIHCollBase : Inherits Collection(Of EXT.TARTArtihExt)
End Class

<Serializable()> Public Class TARTARTIHCollObsBase : Inherits ObservableCollection(Of EXT.TARTArtihExt)
End Class

<Serializable()> Public Class TARTGRPIDCollBase : Inherits Collection(Of EXT.TARTGRPIDExt)
End Class

<Serializable()> Public Class TARTGRPIDCollObsBase : Inherits ObservableCollection(Of EXT.TARTGRPIDExt)
End Class

''' <summary>
''' TARTNAMXX has only the observable form here.
''' </summary>
<Serializable()> Public Class TARTNAMXXCollObsBase : Inherits ObservableCollection(Of EXT.TARTNAMXXExt)
End Class

<Serializable()> Public Class TARTPURCOCollBase : Inherits Collection(Of EXT.TARTPURCOExt)
End Class

<Serializable()> Public Class TARTPURCOCollObsBase : Inherits ObservableCollection(Of EXT.TARTPURCOExt)
End Class

''' <summary>
''' TARTPackuExt has only the plain form here, as do TARTPackhExt, TARTPackt00Ext and TARTArtiTExt
''' below.
''' </summary>
<Serializable()> Public Class TARTPACKUCollBase : Inherits Collection(Of EXT.TARTPackuExt)
End Class

<Serializable()> Public Class TARTCATEG00CollBase : Inherits Collection(Of EXT.TARTCateg00Ext)
End Class

<Serializable()> Public Class TARTCATEG00CollObsBase : Inherits ObservableCollection(Of EXT.TARTCateg00Ext)
End Class

<Serializable()> Public Class TARTCATMECollBase : Inherits Collection(Of EXT.TARTCatmeExt)
End Class

<Serializable()> Public Class TARTCATMECollObsBase : Inherits ObservableCollection(Of EXT.TARTCatmeExt)
End Class

<Serializable()> Public Class TARTPACKQCollBase : Inherits Collection(Of EXT.TARTPACKQExt)
End Class

<Serializable()> Public Class TARTPACKQCollObsBase : Inherits ObservableCollection(Of EXT.TARTPACKQExt)
End Class

<Serializable()> Public Class TARTPackhCollBase : Inherits Collection(Of EXT.TARTPackhExt)
End Class

<Serializable()> Public Class TARTPackt00CollBase : Inherits Collection(Of EXT.TARTPackt00Ext)
End Class

''' <summary>
''' Visual Basic names are not case-sensitive, so TARTArtitwtExt and TARTARTITWTExt would be one and
''' the same type.
''' </summary>
<Serializable()> Public Class TARTARTITWTCollBase : Inherits Collection(Of EXT.TARTArtitwtExt)
End Class

<Serializable()> Public Class TARTARTITWTCollObsBase : Inherits ObservableCollection(Of EXT.TARTArtitwtExt)
End Class

<Serializable()> Public Class TARTArtiTCollBase : Inherits Collection(Of EXT.TARTArtiTExt)
End Class

<Serializable()> Public Class TARTIMHDR00CollBase : Inherits Collection(Of EXT.TARTIMHDR00Ext)
End Class

<Serializable()> Public Class TARTIMHDR00CollObsBase : Inherits ObservableCollection(Of EXT.TARTIMHDR00Ext)
End Class

End Namespace
