Imports Newtonsoft.Json

Public Class TInformexHeaderType

  ''' <summary>
  ''' Status is an array. It is Nothing, not empty, when the reply has no "status" key.
  ''' </summary>
  <JsonProperty("status")> Public Property Status As TInformexStatusType()

  ''' <summary>
  ''' Code of the catalogue the references come from; matched with the short code of the active
  ''' Informex brands.
  ''' </summary>
  Public Property Boiled_Total As Integer?

End Class
