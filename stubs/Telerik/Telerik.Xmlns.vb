' Stand-in for Telerik UI for WPF: maps Telerik's XAML namespace onto the stand-in's CLR namespaces, so XAML that
' says xmlns:telerik="http://schemas.telerik.com/2008/xaml/presentation" compiles against the stand-in controls.
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Controls")>
<Assembly: XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Controls.GridView")>
<Assembly: XmlnsPrefix("http://schemas.telerik.com/2008/xaml/presentation", "telerik")>
