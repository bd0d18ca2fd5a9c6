' Stand-in for Telerik UI for WPF (Telerik.Windows.Controls.Data): compile-level only, the types 011_NorvaTo uses.
Namespace Telerik.Windows.Controls.Data.PropertyGrid
    ''' <summary>
    ''' One row definition of a property grid; base of NorvaTo's TPropertyGridItemExt.
    ''' </summary>
    Public Class PropertyDefinition
        Inherits System.Windows.DependencyObject
    End Class
End Namespace
