' JSON model of a status code entry, holding its name and type.
Imports Newtonsoft.Json

Public Class TInformexCodeType

  <JsonProperty("name")> Public Property Name As String
  <JsonProperty("type")> Public Property Type As String

End Class
