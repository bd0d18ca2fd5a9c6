' Compile-level stand-in for Telerik UI for WPF (used by 007_EvdeTec): RadDiagramShape with Height, Width, Name,
' Tag (from FrameworkElement), Position and RotationAngle; RadDocument with its constructor. No drawing, no documents.
Namespace Telerik.Windows.Controls

    Public Class RadDiagramShape
        Inherits System.Windows.Controls.ContentControl

        Public Property Position As System.Windows.Point
        Public Property RotationAngle As Double
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Model

    Public Class RadDocument
    End Class

End Namespace
