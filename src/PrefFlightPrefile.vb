''' <summary>
''' Describes, as nested classes, the shape of a JSON flight-prefile payload so that Newtonsoft.Json
''' can deserialize it into typed objects. Each JsonProperty attribute ties a snake_case JSON key to
''' a PascalCase property, so renaming a property is harmless but changing a key string breaks the
''' mapping. FlightPrefile is the outer wrapper, and its Data member holds the flight record. Data
''' in turn nests the Distance, PlannedDistance, FuelUsed, SubmittedAt, Airline, DptAirport,
''' ArrAirport and User objects. The classes hold no logic. With default serializer settings, JSON
''' keys without a matching property are ignored, and absent keys leave the property at its default
''' of 0, False or Nothing.
''' </summary>
Public Class PrefFlightPrefile


    ''' <summary>
    ''' Holds one distance expressed in four units, each as a whole number. Any value here must fit
    ''' in an Integer.
    ''' </summary>
    Public Class Distance
        <Newtonsoft.Json.JsonProperty("mi")>
        Public Property Mi As Integer
        <Newtonsoft.Json.JsonProperty("nmi")>
        Public Property Nmi As Integer
        <Newtonsoft.Json.JsonProperty("m")>
        Public Property M As Integer
        <Newtonsoft.Json.JsonProperty("km")>
        Public Property Km As Integer
    End Class

    ''' <summary>
    ''' Has the same four keys as Distance, but mi and km are Double, so fractional miles or
    ''' kilometres can be stored without rounding.
    ''' </summary>
    Public Class PlannedDistance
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
    ''' Holds fuel used in both kilograms and pounds as whole numbers. The two values are read
    ''' independently and are not checked against each other.
    ''' </summary>
    Public Class FuelUsed
        <Newtonsoft.Json.JsonProperty("kg")>
        Public Property Kg As Integer
        <Newtonsoft.Json.JsonProperty("lbs")>
        Public Property Lbs As Integer
    End Class

    ''' <summary>
    ''' Holds a timestamp as three separate parts: the text of the date, a numeric timezone type and
    ''' a timezone name. The date stays a string, unlike Data.BlockOffTime, so no date parsing
    ''' happens here.
    ''' </summary>
    Public Class SubmittedAt
        ''' <summary>
        ''' The property is named Datee, but the attribute binds it to the JSON key "date".
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("date")>
        Public Property Datee As String
        <Newtonsoft.Json.JsonProperty("timezone_type")>
        Public Property TimezoneType As Integer
        <Newtonsoft.Json.JsonProperty("timezone")>
        Public Property Timezone As String
    End Class

    ''' <summary>
    ''' Airline Id is an Integer, whereas the airport Ids are strings, so the JSON must send a
    ''' number here.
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

    ''' <summary>
    ''' Describes the departure airport in full, including its coordinates and per-airport cost
    ''' figures. It has the same members as ArrAirport, so a change to one shape usually needs the
    ''' same change in the other.
    ''' </summary>
    Public Class DptAirport
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As String
        <Newtonsoft.Json.JsonProperty("iata")>
        Public Property Iata As String
        <Newtonsoft.Json.JsonProperty("icao")>
        Public Property Icao As String
        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String
        <Newtonsoft.Json.JsonProperty("location")>
        Public Property Location As String
        <Newtonsoft.Json.JsonProperty("country")>
        Public Property Country As String
        <Newtonsoft.Json.JsonProperty("timezone")>
        Public Property Timezone As String
        <Newtonsoft.Json.JsonProperty("hub")>
        Public Property Hub As Boolean
        <Newtonsoft.Json.JsonProperty("lat")>
        Public Property Lat As Double
        <Newtonsoft.Json.JsonProperty("lon")>
        Public Property Lon As Double
        <Newtonsoft.Json.JsonProperty("ground_handling_cost")>
        Public Property GroundHandlingCost As Integer
        <Newtonsoft.Json.JsonProperty("fuel_100ll_cost")>
        Public Property Fuel100llCost As Double
        <Newtonsoft.Json.JsonProperty("fuel_jeta_cost")>
        Public Property FuelJetaCost As Double
        <Newtonsoft.Json.JsonProperty("fuel_mogas_cost")>
        Public Property FuelMogasCost As Double
    End Class

    ''' <summary>
    ''' Describes the arrival airport with the same member layout as DptAirport.
    ''' </summary>
    Public Class ArrAirport
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As String
        <Newtonsoft.Json.JsonProperty("iata")>
        Public Property Iata As String
        <Newtonsoft.Json.JsonProperty("icao")>
        Public Property Icao As String
        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String
        <Newtonsoft.Json.JsonProperty("location")>
        Public Property Location As String
        <Newtonsoft.Json.JsonProperty("country")>
        Public Property Country As String
        <Newtonsoft.Json.JsonProperty("timezone")>
        Public Property Timezone As String
        <Newtonsoft.Json.JsonProperty("hub")>
        Public Property Hub As Boolean
        <Newtonsoft.Json.JsonProperty("lat")>
        Public Property Lat As Double
        <Newtonsoft.Json.JsonProperty("lon")>
        Public Property Lon As Double
        <Newtonsoft.Json.JsonProperty("ground_handling_cost")>
        Public Property GroundHandlingCost As Integer
        <Newtonsoft.Json.JsonProperty("fuel_100ll_cost")>
        Public Property Fuel100llCost As Double
        <Newtonsoft.Json.JsonProperty("fuel_jeta_cost")>
        Public Property FuelJetaCost As Double
        <Newtonsoft.Json.JsonProperty("fuel_mogas_cost")>
        Public Property FuelMogasCost As Double
    End Class

    ''' <summary>
    ''' HomeAirportId and CurrAirportId are strings, the same type as the airport Id fields, so they
    ''' can be compared with those Ids directly.
    ''' </summary>
    Public Class User
        <Newtonsoft.Json.JsonProperty("id")>
        Public Property Id As Integer
        <Newtonsoft.Json.JsonProperty("name")>
        Public Property Name As String
        <Newtonsoft.Json.JsonProperty("home_airport_id")>
        Public Property HomeAirportId As String
        <Newtonsoft.Json.JsonProperty("curr_airport_id")>
        Public Property CurrAirportId As String
    End Class

    ''' <summary>
    ''' Contains the flight record itself. It combines scalar fields, foreign-key Ids and the fully
    ''' nested Airline, airport and User objects that the payload embeds alongside those Ids.
    ''' </summary>
    Public Class Data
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
        ''' <summary>
        ''' Members typed As Object accept any JSON token. Newtonsoft gives a primitive value for a
        ''' scalar, a JObject or JArray for a container, and Nothing for null, so callers must check
        ''' the runtime type before use.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("route_code")>
        Public Property RouteCode As Object
        <Newtonsoft.Json.JsonProperty("route_leg")>
        Public Property RouteLeg As Object
        <Newtonsoft.Json.JsonProperty("flight_type")>
        Public Property FlightType As String
        ''' <summary>
        ''' DptAirportId and ArrAirportId are strings, matching the Id type of the nested DptAirport
        ''' and ArrAirport objects.
        ''' </summary>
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
        ''' <summary>
        ''' PlannedFlightTime must arrive as a whole number, while FlightTime is As Object and so
        ''' also accepts null.
        ''' </summary>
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
        ''' <summary>
        ''' Date is a value type, so these two keys must carry a parseable date. A JSON null cannot
        ''' be stored in them.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("block_off_time")>
        Public Property BlockOffTime As Date
        <Newtonsoft.Json.JsonProperty("block_on_time")>
        Public Property BlockOnTime As Date
        ''' <summary>
        ''' CreatedAt and UpdatedAt are kept as raw strings, so no date parsing or time-zone
        ''' conversion is applied to them.
        ''' </summary>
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
        ''' <summary>
        ''' Comments and Fields deserialize as arrays of untyped elements, and each element follows
        ''' the same Object rules as the scalar Object members above.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("comments")>
        Public Property Comments As Object()
        <Newtonsoft.Json.JsonProperty("user")>
        Public Property User As User
        <Newtonsoft.Json.JsonProperty("fields")>
        Public Property Fields As Object()
    End Class

    ''' <summary>
    ''' Deserializing a payload into this type fills Data from the top-level "data" key. Every other
    ''' field is reached through that one member.
    ''' </summary>
    Public Class FlightPrefile
        <Newtonsoft.Json.JsonProperty("data")>
        Public Property Data As Data
    End Class

End Class
