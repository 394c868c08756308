Imports Newtonsoft.Json

''' <summary>
''' Flight maps a flight JSON object through Newtonsoft's JsonProperty names, so the snake_case keys
''' must match exactly. A key missing from the JSON leaves its property at the default: Nothing for
''' String and Object, 0 for Integer and False for Boolean.
''' </summary>
Public Class Flight
    <JsonProperty("id")>
    Public Property Id As String
    <JsonProperty("airline_id")>
    Public Property AirlineId As Integer
    <JsonProperty("flight_number")>
    Public Property FlightNumber As Integer
    <JsonProperty("route_code")>
    Public Property RouteCode As String
    <JsonProperty("route_leg")>
    Public Property RouteLeg As String
    <JsonProperty("dpt_airport_id")>
    Public Property DptAirportId As String
    <JsonProperty("arr_airport_id")>
    Public Property ArrAirportId As String
    ''' <summary>
    ''' Object-typed properties such as this one accept whatever JSON token arrives, so callers must
    ''' check its runtime type before use.
    ''' </summary>
    <JsonProperty("alt_airport_id")>
    Public Property AltAirportId As Object
    ''' <summary>
    ''' Departure and arrival times stay as raw strings; nothing here parses or validates them.
    ''' </summary>
    <JsonProperty("dpt_time")>
    Public Property DptTime As String
    <JsonProperty("arr_time")>
    Public Property ArrTime As String
    <JsonProperty("days")>
    Public Property Days As Object
    <JsonProperty("level")>
    Public Property Level As Integer
    ''' <summary>
    ''' Distance, Airline and Subfleets bind nested JSON objects or arrays to their own classes.
    ''' </summary>
    <JsonProperty("distance")>
    Public Property Distance As Distance
    <JsonProperty("flight_time")>
    Public Property FlightTime As Integer
    <JsonProperty("flight_type")>
    Public Property FlightType As String
    <JsonProperty("route")>
    Public Property Route As String
    <JsonProperty("notes")>
    Public Property Notes As Object
    <JsonProperty("has_bid")>
    Public Property HasBid As Boolean
    <JsonProperty("active")>
    Public Property Active As Boolean
    <JsonProperty("created_at")>
    Public Property CreatedAt As String
    <JsonProperty("updated_at")>
    Public Property UpdatedAt As String
    <JsonProperty("airline")>
    Public Property Airline As Airline
    <JsonProperty("subfleets")>
    Public Property Subfleets As Subfleet()
    <JsonProperty("fields")>
    Public Property Fields As Object
End Class

''' <summary>
''' One booking of a flight; FlightId is a String, matching the type of Flight.Id.
''' </summary>
Public Class Datum
    <JsonProperty("id")>
    Public Property Id As Integer
    <JsonProperty("user_id")>
    Public Property UserId As Integer
    <JsonProperty("flight_id")>
    Public Property FlightId As String
    ''' <summary>
    ''' Unlike Flight's timestamps, these are Object, so a null or non-string value is accepted
    ''' here.
    ''' </summary>
    <JsonProperty("created_at")>
    Public Property CreatedAt As Object
    <JsonProperty("updated_at")>
    Public Property UpdatedAt As Object
    ''' <summary>
    ''' The embedded flight is a full Flight object, so its Id can be compared with FlightId.
    ''' </summary>
    <JsonProperty("flight")>
    Public Property Flight As Flight
End Class

Public Class SubmittedAt
    ''' <summary>
    ''' Kept as a string, so no time zone is applied here.
    ''' </summary>
    <JsonProperty("date")>
    Public Property SubmitedDate As String
    ''' <summary>
    ''' The timezone fields are stored separately from the date, and nothing here combines them.
    ''' </summary>
    <JsonProperty("timezone_type")>
    Public Property TimezoneType As Integer
    <JsonProperty("timezone")>
    Public Property Timezone As String
End Class
