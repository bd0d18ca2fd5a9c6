' JSON model of one model listed under a manufacturer, by code and name.
Imports Newtonsoft.Json

Public Class TInformexModelType

  <JsonProperty("code")> Public Property Code As String
  <JsonProperty("name")> Public Property Name As String

End Class
