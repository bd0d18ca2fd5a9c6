' Extends a Telerik property-grid definition with lock and external flags, a key, a group id and a
' linked TPRPPRPPR object. Clear resets the simple fields and clears TPRPPRPPR in place.
Imports NorvaTo.EXT
Imports WellaVan
Imports System.Windows
Imports Telerik.Windows.Controls.Data.PropertyGrid

Namespace Types
    Public Class TPropertyGridItemExt
        Inherits PropertyDefinition

#Region " Properties "
        Public Property IsBlocked As Boolean
        Public Property IsExternal As Boolean
        Public Property Key As String
        Public Property PropertyGroupId As Long
        Public Property TPRPPRPPR As TPRPPrpprExt
#End Region

        Public Sub Clear()
            IsBlocked = False
            IsExternal = False
            Key = String.Empty
            PropertyGroupId = 0
            ' TPRPPRPPR must already be assigned, or this call throws.
            TPRPPRPPR.Clear()
        End Sub

    End Class

End Namespace
