' Serializable subclass of BASE.TARTALTRICollObsBase with two constructors that go straight to the
' base: an empty one, and one seeded from a sequence of TARTALTRIExt items.
Imports System.Collections.ObjectModel
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTALTRICollObsExt
    Inherits BASE.TARTALTRICollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

    Sub New(collection As IEnumerable(Of TARTALTRIExt))

        MyBase.New(collection)
    End Sub

#End Region

End Class
End Namespace
