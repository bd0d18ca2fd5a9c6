' JSON model of one header status entry, wrapping a single code object.
Imports Newtonsoft.Json

Public Class TInformexStatusType

  <JsonProperty("code")> Public Property Code As TInformexCodeType

End Class
