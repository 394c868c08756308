' Maps a JSON document whose top-level "data" key holds one record onto typed objects for
' Newtonsoft.Json deserialization. Each JsonProperty attribute binds a snake_case JSON key to a
' property, so a property can be renamed freely, but changing an attribute string breaks that
' key's mapping. A caller deserializes into PirepFilled and reads the record through Data.
Imports Newtonsoft.Json

Public Class PirepFilled
    ''' <summary>
    ''' The record is nested under "data", so deserializing the payload straight into DataPirepFiled
    ''' would find none of its keys.
    ''' </summary>
    <JsonProperty("data")>
    Public Property Data As DataPirepFiled
End Class


Public Class DataPirepFiled
    ''' <summary>
    ''' Id is text, unlike the integer ids that follow.
    ''' </summary>
    <JsonProperty("id")>
    Public Property Id As String
    <JsonProperty("user_id")>
    Public Property UserId As Integer
    <JsonProperty("airline_id")>
    Public Property AirlineId As Integer
    <JsonProperty("aircraft_id")>
    Public Property AircraftId As Integer
    <JsonProperty("flight_number")>
    Public Property FlightNumber As String
    ''' <summary>
    ''' Object-typed properties accept any JSON token: a primitive arrives boxed, a JSON object as a
    ''' JObject, and null as Nothing, so readers must check the runtime type.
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
    <JsonProperty("level")>
    Public Property Level As Integer
    <JsonProperty("distance")>
    Public Property Distance As Distance
    <JsonProperty("planned_distance")>
    Public Property PlannedDistance As PlannedDistance
    <JsonProperty("block_time")>
    Public Property BlockTime As Object
    ''' <summary>
    ''' Integer properties need a number; a missing key leaves 0, but a JSON null makes
    ''' deserialization raise an error.
    ''' </summary>
    <JsonProperty("flight_time")>
    Public Property FlightTime As Integer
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
    Public Property Status As Integer
    <JsonProperty("block_off_time")>
    Public Property BlockOffTime As Object
    <JsonProperty("block_on_time")>
    Public Property BlockOnTime As Object
    ''' <summary>
    ''' Timestamps stay as strings, so any date parsing is left to the caller.
    ''' </summary>
    <JsonProperty("created_at")>
    Public Property CreatedAt As String
    <JsonProperty("updated_at")>
    Public Property UpdatedAt As String
    <JsonProperty("pilot")>
    Public Property Pilot As Pilot
    <JsonProperty("user")>
    Public Property User As User
    <JsonProperty("dpt_airport")>
    Public Property DptAirport As DptAirport
    <JsonProperty("airline")>
    Public Property Airline As Airline
    <JsonProperty("arr_airport")>
    Public Property ArrAirport As ArrAirport
    <JsonProperty("position")>
    Public Property Position As Position
    ''' <summary>
    ''' Elements of these arrays follow the same rule as the Object properties, so each element may
    ''' be a JObject or a primitive.
    ''' </summary>
    <JsonProperty("comments")>
    Public Property Comments As Object()
    <JsonProperty("fields")>
    Public Property Fields As Object()
End Class
