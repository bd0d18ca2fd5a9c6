' JSON model of a response body, filled by Json.NET through the JsonProperty names. It holds a
' plate and a VIN, each paired with a found flag, plus engine and color codes, a session id and a
' manual-options flag. It also carries the manufacturer array with their models, manufacturer and
' model labels, the parts array and a URL.
Imports Newtonsoft.Json

Public Class TInformexBodyType

  <JsonProperty("plate")> Public Property Plate As String
  <JsonProperty("sessionId")> Public Property SessionId As String
  <JsonProperty("plateFound")> Public Property PlateFound As Boolean
  <JsonProperty("engineCode")> Public Property EngineCode As String
  <JsonProperty("colorCode")> Public Property ColorCode As String
  <JsonProperty("vin")> Public Property Vin As String
  <JsonProperty("vinFound")> Public Property VinFound As Boolean
  <JsonProperty("optionsManuallyChanged")> Public Property OptionsManuallyChanged As Boolean
  <JsonProperty("manufacturers")> Public Property Manufacturers As TInformexBrandType()
  <JsonProperty("manufacturerLabel")> Public Property ManufacturerLabel As String
  <JsonProperty("modelLabel")> Public Property ModelLabel As String
  <JsonProperty("parts")> Public Property Parts As TInformexArticleType()
  <JsonProperty("url")> Public Property Url As String

End Class
