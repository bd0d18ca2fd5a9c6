' Gives eight fixed GUID strings names for stock figures: quantity in stock, reserved, minimum,
' maximum, in order, forecast, and average and total stock value. Each key is then written by name
' rather than as a literal.
Namespace TYPES.TCDProperty.PL.ART
    Public Class STOCK_INFORMATION
        Public Const QuantityInStock As String = "{537A5050-231D-46A0-B60C-9047FED2AD23}"
        Public Const QuantityReserved As String = "{30FECF1A-C4F4-4AE8-A283-497E20770927}"
        Public Const MinStock As String = "{21924BB2-FE80-4397-AB0F-569AB4F72B12}"
        Public Const MaxStock As String = "{62026602-71D6-499A-B677-A1FCAE634265}"
        Public Const InOrder As String = "{0A13AF36-E1F0-42D1-9ED8-74203DD2D552}"
        Public Const ForecastStock As String = "{AFD83001-FB04-43F7-A543-F2A0024853EE}"
        Public Const AverageStockValue As String = "{222107BD-04BA-439F-A0C6-44E5EA8CEEC1}"
        Public Const TotalStockValue As String = "{1655717C-3D13-4CD7-8771-3CA0D5905CAB}"
    End Class
End Namespace
