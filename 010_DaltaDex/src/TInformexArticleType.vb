' JSON model of one part; reference, label and quantity map to differently named properties.
Imports Newtonsoft.Json

Public Class TInformexArticleType

  <JsonProperty("reference")> Public Property ArticleCode As String
  <JsonProperty("label")> Public Property DescriptionInformex As String
  <JsonProperty("quantity")> Public Property Quantity As Double

End Class
