''' <summary>
''' Maps a JSON document into nested objects through Newtonsoft.Json. The root type a holds a data
''' array of Datum records; each links a user id to a flight id and carries a full Flight. That
''' Flight nests an Airline, a Distance and a Subfleet array, whose entries hold Aircraft and a
''' Pivot. Each property binds to the JSON key named in its JsonProperty attribute, so VB names can
''' change but the key strings must match the payload exactly. The outer class has no members of its
''' own and only groups these types, so a caller deserializes into JsonBids.a and walks down from
''' Data.
''' </summary>
Public Class JsonBids

    ''' <summary>
    ''' Mi and Km take fractional values, while Nmi and M are Integer, so those two keys must hold
    ''' whole numbers for deserialization to succeed.
    ''' </summary>
    Public Class Distance
        <Newtonsoft.Json.JsonProperty("mi")>
        Public Property Mi As Double

        <Newtonsoft.Json.JsonProperty("nmi")>
        Public Property Nmi As Integer

        <Newtonsoft.Json.JsonProperty("m")>
        Public Property M As Integer

        <Newtonsoft.Json.JsonProperty("km")>
        Public Property Km As Double
    End Class

    ''' <summary>
    ''' Id here is Integer, while Flight.AirlineId is a String, so matching a flight to its airline
    ''' needs a conversion on one side.
    ''' </summary>
    Public Class Airline
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As Integer

        <Newtonsoft.Json.JsonProperty("icao")>
        Public Property Icao As String

        <Newtonsoft.Json.JsonProperty("iata")>
        Public Property Iata As String

        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String

        <Newtonsoft.Json.JsonProperty("country")>
        Public Property Country As String

        <Newtonsoft.Json.JsonProperty("logo")>
        Public Property Logo As String
    End Class

    Public Class Pivot
        ''' <summary>
        ''' Both keys are read as strings, even though Subfleet.Id is Integer; comparing SubfleetId
        ''' to a Subfleet's Id needs a conversion.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("flight_id")>
        Public Property FlightId As String

        <Newtonsoft.Json.JsonProperty("subfleet_id")>
        Public Property SubfleetId As String
    End Class

    ''' <summary>
    ''' A missing Integer key such as zfw or state leaves 0, but a key present with JSON null makes
    ''' Newtonsoft.Json throw, because Integer cannot hold Nothing.
    ''' </summary>
    Public Class Aircraft
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As Integer

        <Newtonsoft.Json.JsonProperty("subfleet_id")>
        Public Property SubfleetId As Integer

        <Newtonsoft.Json.JsonProperty("icao")>
        Public Property Icao As String

        <Newtonsoft.Json.JsonProperty("iata")>
        Public Property Iata As String

        <Newtonsoft.Json.JsonProperty("airport_id")>
        Public Property AirportId As String

        <Newtonsoft.Json.JsonProperty("landing_time")>
        Public Property LandingTime As String

        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String

        <Newtonsoft.Json.JsonProperty("registration")>
        Public Property Registration As String

        <Newtonsoft.Json.JsonProperty("hex_code")>
        Public Property HexCode As String

        <Newtonsoft.Json.JsonProperty("zfw")>
        Public Property Zfw As Integer

        <Newtonsoft.Json.JsonProperty("flight_time")>
        Public Property FlightTime As String

        <Newtonsoft.Json.JsonProperty("status")>
        Public Property Status As String

        <Newtonsoft.Json.JsonProperty("state")>
        Public Property State As Integer

        <Newtonsoft.Json.JsonProperty("created_at")>
        Public Property CreatedAt As String

        <Newtonsoft.Json.JsonProperty("updated_at")>
        Public Property UpdatedAt As String
    End Class

    ''' <summary>
    ''' Members typed Object accept whatever the key holds, such as null, a number, a string or a
    ''' nested value, so callers must check the runtime type before using them.
    ''' </summary>
    Public Class Subfleet
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As Integer

        <Newtonsoft.Json.JsonProperty("airline_id")>
        Public Property AirlineId As Integer

        <Newtonsoft.Json.JsonProperty("type")>
        Public Property Type As String

        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String

        <Newtonsoft.Json.JsonProperty("cost_block_hour")>
        Public Property CostBlockHour As Integer

        <Newtonsoft.Json.JsonProperty("cost_delay_minute")>
        Public Property CostDelayMinute As Integer

        <Newtonsoft.Json.JsonProperty("fuel_type")>
        Public Property FuelType As Object

        <Newtonsoft.Json.JsonProperty("ground_handling_multiplier")>
        Public Property GroundHandlingMultiplier As Integer

        <Newtonsoft.Json.JsonProperty("cargo_capacity")>
        Public Property CargoCapacity As Object

        <Newtonsoft.Json.JsonProperty("fuel_capacity")>
        Public Property FuelCapacity As Object

        <Newtonsoft.Json.JsonProperty("gross_weight")>
        Public Property GrossWeight As Object

        <Newtonsoft.Json.JsonProperty("created_at")>
        Public Property CreatedAt As String

        <Newtonsoft.Json.JsonProperty("updated_at")>
        Public Property UpdatedAt As String

        <Newtonsoft.Json.JsonProperty("pivot")>
        Public Property Pivot As Pivot

        ''' <summary>
        ''' This is Nothing when the aircraft key is absent, so loops over it need a null check.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("aircraft")>
        Public Property Aircraft As Aircraft()
    End Class

    ''' <summary>
    ''' Id is a String, and Datum.FlightId and Pivot.FlightId are Strings too, so these three join
    ''' by plain string equality without conversion.
    ''' </summary>
    Public Class Flight
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As String

        <Newtonsoft.Json.JsonProperty("airline_id")>
        Public Property AirlineId As String

        <Newtonsoft.Json.JsonProperty("flight_number")>
        Public Property FlightNumber As Integer

        <Newtonsoft.Json.JsonProperty("route_code")>
        Public Property RouteCode As Object

        <Newtonsoft.Json.JsonProperty("route_leg")>
        Public Property RouteLeg As Object

        <Newtonsoft.Json.JsonProperty("dpt_airport_id")>
        Public Property DptAirportId As String

        <Newtonsoft.Json.JsonProperty("arr_airport_id")>
        Public Property ArrAirportId As String

        <Newtonsoft.Json.JsonProperty("alt_airport_id")>
        Public Property AltAirportId As String

        <Newtonsoft.Json.JsonProperty("dpt_time")>
        Public Property DptTime As String

        <Newtonsoft.Json.JsonProperty("arr_time")>
        Public Property ArrTime As String

        <Newtonsoft.Json.JsonProperty("level")>
        Public Property Level As Integer

        ''' <summary>
        ''' If the distance key is absent, this property stays Nothing, so reading Distance.Km needs
        ''' a guard.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("distance")>
        Public Property Distance As Distance

        <Newtonsoft.Json.JsonProperty("flight_time")>
        Public Property FlightTime As Integer

        <Newtonsoft.Json.JsonProperty("flight_type")>
        Public Property FlightType As String

        <Newtonsoft.Json.JsonProperty("route")>
        Public Property Route As String

        <Newtonsoft.Json.JsonProperty("notes")>
        Public Property Notes As String

        <Newtonsoft.Json.JsonProperty("scheduled")>
        Public Property Scheduled As String

        ''' <summary>
        ''' Days, StartDate and EndDate are Object, so a null, a number or a string all load, and
        ''' the caller must decide how to read each one.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("days")>
        Public Property Days As Object

        <Newtonsoft.Json.JsonProperty("start_date")>
        Public Property StartDate As Object

        <Newtonsoft.Json.JsonProperty("end_date")>
        Public Property EndDate As Object

        ''' <summary>
        ''' Boolean keys that are absent default to False, which looks the same as an explicit
        ''' false.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("has_bid")>
        Public Property HasBid As Boolean

        <Newtonsoft.Json.JsonProperty("active")>
        Public Property Active As Boolean

        <Newtonsoft.Json.JsonProperty("visible")>
        Public Property Visible As Boolean

        <Newtonsoft.Json.JsonProperty("created_at")>
        Public Property CreatedAt As String

        <Newtonsoft.Json.JsonProperty("updated_at")>
        Public Property UpdatedAt As String

        <Newtonsoft.Json.JsonProperty("ident")>
        Public Property Ident As String

        <Newtonsoft.Json.JsonProperty("airline")>
        Public Property Airline As Airline

        ''' <summary>
        ''' The list of subfleets sits inside each flight record, so the same subfleet can appear
        ''' under several flights as separate objects.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("subfleets")>
        Public Property Subfleets As Subfleet()

        ''' <summary>
        ''' Each element is Object, so entries with differing JSON shapes load together in one
        ''' array.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("fields")>
        Public Property Fields As Object()
    End Class

    ''' <summary>
    ''' FlightId repeats the id of the nested Flight, so both values are available even before
    ''' Flight is checked for Nothing.
    ''' </summary>
    Public Class Datum
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As Integer

        <Newtonsoft.Json.JsonProperty("user_id")>
        Public Property UserId As Integer

        <Newtonsoft.Json.JsonProperty("flight_id")>
        Public Property FlightId As String

        <Newtonsoft.Json.JsonProperty("created_at")>
        Public Property CreatedAt As String

        <Newtonsoft.Json.JsonProperty("updated_at")>
        Public Property UpdatedAt As String

        <Newtonsoft.Json.JsonProperty("flight")>
        Public Property Flight As Flight
    End Class

    ''' <summary>
    ''' This is the root type, and a JSON body whose top level is an object with a data array
    ''' deserializes directly into it.
    ''' </summary>
    Public Class a
        ''' <summary>
        ''' This is Nothing when the data key is missing, and an empty array when the payload sends
        ''' an empty list.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("data")>
        Public Property Data As Datum()
    End Class

End Class
