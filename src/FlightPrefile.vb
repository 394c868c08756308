' Holds a DataPrefile that Newtonsoft.Json reads from and writes to the JSON "data" key.
Imports Newtonsoft.Json
Imports System.Windows.Forms


Public Class FlightPrefile
    <JsonProperty("data")>
    Public Property Data As DataPrefile
End Class
