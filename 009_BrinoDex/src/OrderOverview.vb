''' <summary>
''' Declares the public class OrderOverview, and this declaration adds no members.
''' </summary>
Public Class OrderOverview

End Class
