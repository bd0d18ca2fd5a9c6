' JSON model of one manufacturer: its code, its name and the array of its models.
Imports Newtonsoft.Json

Public Class TInformexBrandType

  <JsonProperty("code")> Public Property Code As String
  <JsonProperty("name")> Public Property Name As String
  <JsonProperty("models")> Public Property Models As TInformexModelType()

End Class
