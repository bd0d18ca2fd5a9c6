Imports Newtonsoft.Json

Public Class TInformexHeaderType

  ''' <summary>
  ''' Status is an array. It is Nothing, not empty, when the reply has no "status" key.
  ''' </summary>
  <JsonProperty("status")> Public Property Status As TInformexStatusType()

End Class
