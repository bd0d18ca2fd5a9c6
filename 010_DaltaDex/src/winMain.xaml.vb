Partial Public Class k
    Inherits Telerik.Windows.Controls.RadWindow

End Class
