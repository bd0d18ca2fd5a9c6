' JSON envelope of header and body, same shape as TInformexJsonResponseType.
Imports Newtonsoft.Json

Public Class TInformexBrandAndModelsResponseType

  <JsonProperty("header")> Public Property Header As TInformexHeaderType
  <JsonProperty("body")> Public Property Body As TInformexBodyType

End Class
