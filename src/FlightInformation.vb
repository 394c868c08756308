' Maps the JSON response's top-level "data" key onto a Data object.
Imports Newtonsoft.Json

Public Class FlightInformation
	<JsonProperty("data")>
	Public Property Data As Data
End Class
