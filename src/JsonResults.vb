' Root JSON object; Newtonsoft.Json maps its "data" member to Data.
Imports Newtonsoft.Json

Public Class JsonResults
    <JsonProperty("data")>
    Public Property Data As Data
End Class
