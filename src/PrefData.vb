''' <summary>
''' Holds one JSON object for Newtonsoft.Json, with each property bound by its JsonProperty
''' attribute to a snake_case key, so renaming a property leaves the wire format unchanged while
''' editing an attribute string changes which key it reads and writes. Properties typed Object
''' accept whatever JSON value arrives, and nested objects deserialize into their own classes such
''' as Distance, Airline and User. A key absent from the input leaves its property at its default,
''' Nothing or 0. BlockOffTime and BlockOnTime are parsed as Date, whereas CreatedAt and UpdatedAt
''' stay as raw strings.
''' </summary>
Public Class PrefData
    <Newtonsoft.Json.JsonProperty("id")>
    Public Property Id As String

    <Newtonsoft.Json.JsonProperty("user_id")>
    Public Property UserId As Integer

    <Newtonsoft.Json.JsonProperty("airline_id")>
    Public Property AirlineId As Integer

    <Newtonsoft.Json.JsonProperty("aircraft_id")>
    Public Property AircraftId As Integer

    <Newtonsoft.Json.JsonProperty("flight_number")>
    Public Property FlightNumber As String

    <Newtonsoft.Json.JsonProperty("route_code")>
    Public Property RouteCode As Object

    <Newtonsoft.Json.JsonProperty("route_leg")>
    Public Property RouteLeg As Object

    <Newtonsoft.Json.JsonProperty("flight_type")>
    Public Property FlightType As String

    <Newtonsoft.Json.JsonProperty("dpt_airport_id")>
    Public Property DptAirportId As String

    <Newtonsoft.Json.JsonProperty("arr_airport_id")>
    Public Property ArrAirportId As String

    <Newtonsoft.Json.JsonProperty("alt_airport_id")>
    Public Property AltAirportId As Object

    <Newtonsoft.Json.JsonProperty("level")>
    Public Property Level As Integer

    <Newtonsoft.Json.JsonProperty("distance")>
    Public Property Distance As Distance

    <Newtonsoft.Json.JsonProperty("planned_distance")>
    Public Property PlannedDistance As PlannedDistance

    <Newtonsoft.Json.JsonProperty("flight_time")>
    Public Property FlightTime As Object

    <Newtonsoft.Json.JsonProperty("planned_flight_time")>
    Public Property PlannedFlightTime As Integer

    <Newtonsoft.Json.JsonProperty("zfw")>
    Public Property Zfw As Object

    <Newtonsoft.Json.JsonProperty("block_fuel")>
    Public Property BlockFuel As Object

    <Newtonsoft.Json.JsonProperty("fuel_used")>
    Public Property FuelUsed As FuelUsed

    <Newtonsoft.Json.JsonProperty("landing_rate")>
    Public Property LandingRate As Object

    <Newtonsoft.Json.JsonProperty("score")>
    Public Property Score As Object

    <Newtonsoft.Json.JsonProperty("route")>
    Public Property Route As String

    <Newtonsoft.Json.JsonProperty("notes")>
    Public Property Notes As Object

    <Newtonsoft.Json.JsonProperty("source")>
    Public Property Source As Integer

    <Newtonsoft.Json.JsonProperty("source_name")>
    Public Property SourceName As String

    <Newtonsoft.Json.JsonProperty("state")>
    Public Property State As Integer

    <Newtonsoft.Json.JsonProperty("status")>
    Public Property Status As String

    <Newtonsoft.Json.JsonProperty("submitted_at")>
    Public Property SubmittedAt As SubmittedAt

    <Newtonsoft.Json.JsonProperty("block_off_time")>
    Public Property BlockOffTime As Date

    <Newtonsoft.Json.JsonProperty("block_on_time")>
    Public Property BlockOnTime As Date

    <Newtonsoft.Json.JsonProperty("created_at")>
    Public Property CreatedAt As String

    <Newtonsoft.Json.JsonProperty("updated_at")>
    Public Property UpdatedAt As String

    <Newtonsoft.Json.JsonProperty("ident")>
    Public Property Ident As String

    <Newtonsoft.Json.JsonProperty("status_text")>
    Public Property StatusText As String

    <Newtonsoft.Json.JsonProperty("airline")>
    Public Property Airline As Airline

    <Newtonsoft.Json.JsonProperty("dpt_airport")>
    Public Property DptAirport As DptAirport

    <Newtonsoft.Json.JsonProperty("arr_airport")>
    Public Property ArrAirport As ArrAirport

    <Newtonsoft.Json.JsonProperty("position")>
    Public Property Position As Object

    <Newtonsoft.Json.JsonProperty("comments")>
    Public Property Comments As Object()

    <Newtonsoft.Json.JsonProperty("user")>
    Public Property User As User

    <Newtonsoft.Json.JsonProperty("fields")>
    Public Property Fields As Object()
End Class
