''' <summary>
''' Deserialization targets for nested fleet JSON through Newtonsoft.Json, where a Rank lists
''' Subfleets and each Subfleet lists its Aircraft. Data reaches these types through its Rank and
''' Subfleets properties. Properties declared with no As clause are Object, so they accept a number,
''' string or null and return whatever Newtonsoft.Json built from the token.
''' </summary>
Public Class Aircraft
    <Newtonsoft.Json.JsonProperty("id")>
    Public Property Id() As Integer
    <Newtonsoft.Json.JsonProperty("subfleet_id")>
    Public Property SubfleetId() As Integer
    <Newtonsoft.Json.JsonProperty("icao")>
    Public Property Icao()
    <Newtonsoft.Json.JsonProperty("airport_id")>
    Public Property AirportId()
    <Newtonsoft.Json.JsonProperty("landing_time")>
    Public Property LandingTime()
    <Newtonsoft.Json.JsonProperty("name")>
    Public Property Name() As String
    <Newtonsoft.Json.JsonProperty("registration")>
    Public Property Registration() As String
    <Newtonsoft.Json.JsonProperty("hex_code")>
    Public Property HexCode()
    ''' <summary>
    ''' Zfw and FlightTime are Integer here, unlike Data.Zfw which is Object, so a null under these
    ''' keys fails deserialization instead of being kept.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("zfw")>
    Public Property Zfw() As Integer
    <Newtonsoft.Json.JsonProperty("flight_time")>
    Public Property FlightTime() As Integer
    <Newtonsoft.Json.JsonProperty("active")>
    Public Property Active() As Boolean
    <Newtonsoft.Json.JsonProperty("state")>
    Public Property State() As Integer
    <Newtonsoft.Json.JsonProperty("created_at")>
    Public Property CreatedAt()
    <Newtonsoft.Json.JsonProperty("updated_at")>
    Public Property UpdatedAt()
End Class
Public Class Subfleet
    <Newtonsoft.Json.JsonProperty("id")>
    Public Property Id() As Integer
    <Newtonsoft.Json.JsonProperty("airline_id")>
    Public Property AirlineId() As Integer
    <Newtonsoft.Json.JsonProperty("name")>
    Public Property Name() As String
    <Newtonsoft.Json.JsonProperty("type")>
    Public Property Type() As String
    <Newtonsoft.Json.JsonProperty("fuel_type")>
    Public Property FuelType()
    <Newtonsoft.Json.JsonProperty("cargo_capacity")>
    Public Property CargoCapacity()
    <Newtonsoft.Json.JsonProperty("fuel_capacity")>
    Public Property FuelCapacity()
    <Newtonsoft.Json.JsonProperty("gross_weight")>
    Public Property GrossWeight()
    <Newtonsoft.Json.JsonProperty("created_at")>
    Public Property CreatedAt()
    <Newtonsoft.Json.JsonProperty("updated_at")>
    Public Property UpdatedAt()
    <Newtonsoft.Json.JsonProperty("pivot")>
    Public Property Pivot() As Pivot
    ''' <summary>
    ''' The property shares its name with the Aircraft class and holds an array of those objects; a
    ''' missing key leaves Nothing.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("aircraft")>
    Public Property Aircraft() As Aircraft()
End Class
''' <summary>
''' A rank keeps only a name and its subfleets, so aircraft are reached by walking Rank, then
''' Subfleets, then Aircraft.
''' </summary>
Public Class Rank
    <Newtonsoft.Json.JsonProperty("name")>
    Public Property Name() As String
    <Newtonsoft.Json.JsonProperty("subfleets")>
    Public Property Subfleets() As Subfleet()
End Class
