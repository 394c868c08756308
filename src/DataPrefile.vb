' Maps one JSON record onto typed properties through Newtonsoft.Json, binding each property by its
' JsonProperty attribute to a snake_case key, so renaming a property keeps the JSON names but
' editing an attribute string changes which key is read. Nested values such as distance, fuel
' used, airline, airports and user map onto their own classes.
Imports Newtonsoft.Json

Public Class DataPrefile
	<JsonProperty("id")>
	Public Property Id As String

	''' <summary>
	''' A non-nullable Integer: a JSON null here makes Newtonsoft throw during deserialization,
	''' while a missing key leaves zero.
	''' </summary>
	<JsonProperty("user_id")>
	Public Property UserId As Integer

	<JsonProperty("airline_id")>
	Public Property AirlineId As Integer

	<JsonProperty("aircraft_id")>
	Public Property AircraftId As Integer

	<JsonProperty("flight_number")>
	Public Property FlightNumber As String

	''' <summary>
	''' Typed Object so the key accepts any JSON value, including null, and Newtonsoft then stores a
	''' primitive or a JToken rather than a fixed type.
	''' </summary>
	<JsonProperty("route_code")>
	Public Property RouteCode As Object

	<JsonProperty("route_leg")>
	Public Property RouteLeg As Object

	<JsonProperty("flight_type")>
	Public Property FlightType As String

	<JsonProperty("dpt_airport_id")>
	Public Property DptAirportId As String

	<JsonProperty("arr_airport_id")>
	Public Property ArrAirportId As String

	<JsonProperty("alt_airport_id")>
	Public Property AltAirportId As Object

	<JsonProperty("level")>
	Public Property Level As Integer

	<JsonProperty("distance")>
	Public Property Distance As Distance

	<JsonProperty("planned_distance")>
	Public Property PlannedDistance As PlannedDistance

	<JsonProperty("flight_time")>
	Public Property FlightTime As Object

	<JsonProperty("planned_flight_time")>
	Public Property PlannedFlightTime As Integer

	<JsonProperty("zfw")>
	Public Property Zfw As Object

	<JsonProperty("block_fuel")>
	Public Property BlockFuel As Object

	<JsonProperty("fuel_used")>
	Public Property FuelUsed As FuelUsed

	<JsonProperty("landing_rate")>
	Public Property LandingRate As Object

	<JsonProperty("score")>
	Public Property Score As Object

	<JsonProperty("route")>
	Public Property Route As String

	<JsonProperty("notes")>
	Public Property Notes As Object

	<JsonProperty("source")>
	Public Property Source As Integer

	<JsonProperty("source_name")>
	Public Property SourceName As String

	<JsonProperty("state")>
	Public Property State As Integer

	<JsonProperty("status")>
	Public Property Status As String

	<JsonProperty("submitted_at")>
	Public Property SubmittedAt As SubmittedAt

	''' <summary>
	''' Parsed as Date by Newtonsoft's date handling, unlike created_at and updated_at, which stay
	''' raw strings.
	''' </summary>
	<JsonProperty("block_off_time")>
	Public Property BlockOffTime As Date

	<JsonProperty("block_on_time")>
	Public Property BlockOnTime As Date

	<JsonProperty("created_at")>
	Public Property CreatedAt As String

	<JsonProperty("updated_at")>
	Public Property UpdatedAt As String

	<JsonProperty("ident")>
	Public Property Ident As String

	<JsonProperty("status_text")>
	Public Property StatusText As String

	<JsonProperty("airline")>
	Public Property Airline As Airline

	<JsonProperty("dpt_airport")>
	Public Property DptAirport As DptAirport

	<JsonProperty("arr_airport")>
	Public Property ArrAirport As ArrAirport

	<JsonProperty("position")>
	Public Property Position As Object

	''' <summary>
	''' A JSON array is read element by element into Object, so each entry is left as Newtonsoft
	''' produces it for untyped targets.
	''' </summary>
	<JsonProperty("comments")>
	Public Property Comments() As Object()

	<JsonProperty("user")>
	Public Property User As User

	<JsonProperty("fields")>
	Public Property Fields() As Object()
End Class
