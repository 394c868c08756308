' Maps JSON objects onto one flat class through Newtonsoft.Json, where each JsonProperty attribute
' binds a snake_case key to a PascalCase property. The class gathers the keys of several record
' shapes: planned and flown flight values, a pilot's account fields, scheduled flight fields, and
' nested airline, bid, rank and subfleet data. A payload fills only the keys it carries. Every
' other property keeps its default of 0, False or Nothing, so callers must check a property before
' relying on it.
Imports Newtonsoft.Json

Public Class Data
    ''' <summary>
    ''' Integer properties such as UserId cannot hold null, so a JSON null under their key makes
    ''' deserialization throw, while a missing key leaves 0.
    ''' </summary>
    <JsonProperty("user_id")>
    Public Property UserId As Integer
    <JsonProperty("aircraft_id")>
    Public Property AircraftId As Integer
    <JsonProperty("flight_id")>
    Public Property FlightId As String
    <JsonProperty("planned_distance")>
    Public Property PlannedDistance As PlannedDistance
    <JsonProperty("planned_flight_time")>
    Public Property PlannedFlightTime As Integer
    ''' <summary>
    ''' Zfw, BlockFuel and LandingRate are Object, so a number, string or null is accepted; a whole
    ''' number arrives as Long and a decimal as Double.
    ''' </summary>
    <JsonProperty("zfw")>
    Public Property Zfw As Object
    <JsonProperty("block_fuel")>
    Public Property BlockFuel As Object
    <JsonProperty("fuel_used")>
    Public Property FuelUsed As FuelUsed
    <JsonProperty("landing_rate")>
    Public Property LandingRate As Object
    <JsonProperty("source")>
    Public Property Source As Integer
    <JsonProperty("source_name")>
    Public Property SourceName As String
    <JsonProperty("pilot")>
    Public Property Pilot As Pilot
    <JsonProperty("dpt_airport")>
    Public Property DptAirport As DptAirport
    <JsonProperty("arr_airport")>
    Public Property ArrAirport As ArrAirport
    <JsonProperty("position")>
    Public Property Position As Position
    ''' <summary>
    ''' Each element of Comments and Fields keeps whatever token type the JSON held, for example a
    ''' JObject for a nested object.
    ''' </summary>
    <JsonProperty("comments")>
    Public Property Comments As Object()
    <JsonProperty("user")>
    Public Property User As User
    <JsonProperty("fields")>
    Public Property Fields As Object()
    <JsonProperty("pilot_id")>
    Public Property PilotId As String
    <JsonProperty("name")>
    Public Property Name As String
    <JsonProperty("email")>
    Public Property Email As String
    <JsonProperty("apikey")>
    Public Property Apikey As Object
    <JsonProperty("rank_id")>
    Public Property RankId As Integer
    <JsonProperty("home_airport")>
    Public Property HomeAirport As String
    <JsonProperty("curr_airport")>
    Public Property CurrAirport As String
    <JsonProperty("last_pirep_id")>
    Public Property LastPirepId As String
    <JsonProperty("flights")>
    Public Property Flights As Object
    <JsonProperty("balance")>
    Public Property Balance As Object
    <JsonProperty("timezone")>
    Public Property Timezone As String
    <JsonProperty("status")>
    Public Property Status As Integer
    <JsonProperty("state")>
    Public Property State As Integer
    ''' <summary>
    ''' Id is a String while keys such as user_id are Integer, so comparisons between them need a
    ''' conversion.
    ''' </summary>
    <JsonProperty("id")>
    Public Property Id As String
    <JsonProperty("airline_id")>
    Public Property AirlineId As Integer
    <JsonProperty("flight_number")>
    Public Property FlightNumber As Integer
    <JsonProperty("route_code")>
    Public Property RouteCode As Object
    <JsonProperty("route_leg")>
    Public Property RouteLeg As Object
    <JsonProperty("dpt_airport_id")>
    Public Property DptAirportId As String
    <JsonProperty("arr_airport_id")>
    Public Property ArrAirportId As String
    <JsonProperty("alt_airport_id")>
    Public Property AltAirportId As Object
    <JsonProperty("dpt_time")>
    Public Property DptTime As String
    <JsonProperty("arr_time")>
    Public Property ArrTime As String
    <JsonProperty("level")>
    Public Property Level As Integer
    <JsonProperty("distance")>
    Public Property Distance As Distance
    <JsonProperty("flight_time")>
    Public Property FlightTime As Object
    <JsonProperty("flight_type")>
    Public Property FlightType As Integer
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
    ''' <summary>
    ''' A missing bids or subfleets key leaves Nothing rather than an empty array, so loops need a
    ''' null check first.
    ''' </summary>
    <JsonProperty("bids")>
    Public Property Bids As Bid()
    ''' <summary>
    ''' Rank carries its own Subfleets, so subfleet data can arrive both here and nested under the
    ''' rank.
    ''' </summary>
    <JsonProperty("rank")>
    Public Property Rank As Rank
    <JsonProperty("subfleets")>
    Public Property Subfleets As Subfleet()
End Class
