' Binds only the top-level "data" key, and Newtonsoft ignores other keys by default.
Imports Newtonsoft.Json

Public Class JsonResultsProfile
	<JsonProperty("data")>
	Public Property Data As Data
End Class
