''' <summary>
''' A plain record of auto-properties without change notification or validation. Table accepts any
''' object, and ClientId holds the array reference it is given. GLBStaticTableColl keeps records in
''' order.
''' </summary>
Public Class GLBStaticTable
	Public Property DomainUidSource As String
	Public Property DomainUidDestination As String
	Public Property LanguageCd As String
	Public Property Table As Object
	Public Property TableFileName As String
	Public Property CustomerModeCd As String
	Public Property CustomerValue As String
	Public Property ClientId As Byte()
End Class
Public Class GLBStaticTableColl
	Inherits System.Collections.ObjectModel.Collection(Of GLBStaticTable)
	Public Sub New()
		MyBase.New()
	End Sub
End Class
