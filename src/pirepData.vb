' Plain data classes that Newtonsoft.Json fills or writes through the JsonProperty attributes,
' which map each snake_case JSON key to a PascalCase property. No class holds logic or references
' another. The shared shapes are matched by key name only, so a renamed key must change in the
' attribute, not the property.
Imports Newtonsoft.Json

''' <summary>
''' Same keys and types as ArrAirport, but a separate class, so a change to one is not picked up by
''' the other.
''' </summary>
Public Class DptAirport
    <JsonProperty("id")>
    Public Property Id As String

    <JsonProperty("iata")>
    Public Property Iata As String

    <JsonProperty("icao")>
    Public Property Icao As String

    <JsonProperty("name")>
    Public Property Name As String

    <JsonProperty("location")>
    Public Property Location As String

    <JsonProperty("country")>
    Public Property Country As String

    <JsonProperty("timezone")>
    Public Property Timezone As String

    <JsonProperty("hub")>
    Public Property Hub As Boolean

    ''' <summary>
    ''' A missing key leaves 0 here. A JSON null into this non-nullable Integer makes Newtonsoft
    ''' raise a serialization error under default settings.
    ''' </summary>
    <JsonProperty("fuel_100ll_cost")>
    Public Property Fuel100llCost As Integer

    <JsonProperty("fuel_jeta_cost")>
    Public Property FuelJetaCost As Integer

    <JsonProperty("fuel_mogas_cost")>
    Public Property FuelMogasCost As Integer

    ''' <summary>
    ''' Double keeps fractional coordinates. A missing key leaves 0, which is a real position rather
    ''' than an absent one.
    ''' </summary>
    <JsonProperty("lat")>
    Public Property Lat As Double

    <JsonProperty("lon")>
    Public Property Lon As Double
End Class


Public Class Airline
    <JsonProperty("id")>
    Public Property Id As Integer

    <JsonProperty("icao")>
    Public Property Icao As String

    <JsonProperty("iata")>
    Public Property Iata As String

    <JsonProperty("name")>
    Public Property Name As String

    <JsonProperty("country")>
    Public Property Country As String

    ''' <summary>
    ''' Object takes any JSON value. Nested objects or arrays arrive as Newtonsoft JToken instances,
    ''' so callers must check the runtime type before use.
    ''' </summary>
    <JsonProperty("logo")>
    Public Property Logo As Object
End Class


Public Class ArrAirport
    <JsonProperty("id")>
    Public Property Id As String

    <JsonProperty("iata")>
    Public Property Iata As String

    <JsonProperty("icao")>
    Public Property Icao As String

    <JsonProperty("name")>
    Public Property Name As String

    <JsonProperty("location")>
    Public Property Location As String

    <JsonProperty("country")>
    Public Property Country As String

    <JsonProperty("timezone")>
    Public Property Timezone As String

    <JsonProperty("hub")>
    Public Property Hub As Boolean

    <JsonProperty("fuel_100ll_cost")>
    Public Property Fuel100llCost As Integer

    <JsonProperty("fuel_jeta_cost")>
    Public Property FuelJetaCost As Integer

    <JsonProperty("fuel_mogas_cost")>
    Public Property FuelMogasCost As Integer

    <JsonProperty("lat")>
    Public Property Lat As Double

    <JsonProperty("lon")>
    Public Property Lon As Double
End Class


''' <summary>
''' One track point. Order is the only ordering field, so sort on it rather than trusting list
''' position.
''' </summary>
Public Class Position
    <JsonProperty("id")>
    Public Property Id As String

    <JsonProperty("pirep_id")>
    Public Property PirepId As String

    <JsonProperty("type")>
    Public Property Type As Integer

    ''' <summary>
    ''' These Object members accept null, numbers or strings alike without failing deserialization.
    ''' </summary>
    <JsonProperty("nav_type")>
    Public Property NavType As Object

    <JsonProperty("order")>
    Public Property Order As Integer

    <JsonProperty("name")>
    Public Property Name As Object

    <JsonProperty("log")>
    Public Property Log As Object

    <JsonProperty("lat")>
    Public Property Lat As Double

    <JsonProperty("lon")>
    Public Property Lon As Double

    <JsonProperty("heading")>
    Public Property Heading As Integer

    <JsonProperty("altitude")>
    Public Property Altitude As Integer

    <JsonProperty("vs")>
    Public Property Vs As Integer

    <JsonProperty("gs")>
    Public Property Gs As Integer

    <JsonProperty("transponder")>
    Public Property Transponder As Object

    <JsonProperty("autopilot")>
    Public Property Autopilot As Object

    <JsonProperty("fuel_flow")>
    Public Property FuelFlow As Object

    <JsonProperty("sim_time")>
    Public Property SimTime As Object

    ''' <summary>
    ''' Timestamps stay strings; nothing here parses or compares them.
    ''' </summary>
    <JsonProperty("created_at")>
    Public Property CreatedAt As String

    <JsonProperty("updated_at")>
    Public Property UpdatedAt As String
End Class

Public Class User
    <JsonProperty("id")>
    Public Property Id As Integer

    <JsonProperty("name")>
    Public Property Name As String

    ''' <summary>
    ''' Airport ids are strings, matching the String Id on the airport classes.
    ''' </summary>
    <JsonProperty("home_airport_id")>
    Public Property HomeAirportId As String

    <JsonProperty("curr_airport_id")>
    Public Property CurrAirportId As String

End Class

Public Class Bid
    <JsonProperty("id")>
    Public Property Id As Integer

    <JsonProperty("user_id")>
    Public Property UserId As Integer

    ''' <summary>
    ''' FlightId is a String while Id and UserId are Integer, so mixing them needs explicit
    ''' conversion.
    ''' </summary>
    <JsonProperty("flight_id")>
    Public Property FlightId As String

End Class

Public Class Pivot
    <JsonProperty("rank_id")>
    Public Property RankId As Integer

    <JsonProperty("subfleet_id")>
    Public Property SubfleetId As Integer

    ''' <summary>
    ''' Pay fields are Object, so their numeric type is whatever JSON supplies.
    ''' </summary>
    <JsonProperty("acars_pay")>
    Public Property AcarsPay As Object

    <JsonProperty("manual_pay")>
    Public Property ManualPay As Object

End Class
