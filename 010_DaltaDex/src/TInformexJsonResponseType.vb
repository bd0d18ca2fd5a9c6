' JSON envelope of a response: a header with status entries and a body.
Imports Newtonsoft.Json

Public Class TInformexJsonResponseType

  <JsonProperty("header")> Public Property Header As TInformexHeaderType
  <JsonProperty("body")> Public Property Body As TInformexBodyType

End Class
