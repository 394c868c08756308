' Plain data classes that Newtonsoft.Json fills from and writes to JSON, each JsonProperty
' attribute binding a property to its exact JSON key whatever the property is called. The classes
' hold no logic and no references to each other, so each is read on its own. When a key is missing
' from the input, its property keeps its default: 0, Nothing or False.
Imports Newtonsoft.Json
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefDistance

    ''' <summary>
    ''' All four distances are Integer, so a fractional value such as 12.5 under any key fails to
    ''' convert rather than being rounded.
    ''' </summary>
    <JsonProperty("mi")>
    Property Mi As Integer

    <JsonProperty("nmi")>
    Property Nmi As Integer

    <JsonProperty("m")>
    Property M As Integer

    <JsonProperty("km")>
    Property Km As Integer
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefPlannedDistance

    ''' <summary>
    ''' Here Mi and Km are Double but Nmi and M stay Integer, so "mi": 12.5 reads as 12.5 while
    ''' "nmi": 12.5 fails to convert.
    ''' </summary>
    <JsonProperty("mi")>
    Property Mi As Double

    <JsonProperty("nmi")>
    Property Nmi As Integer

    <JsonProperty("m")>
    Property M As Integer

    <JsonProperty("km")>
    Property Km As Double
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefFuelUsed
    ''' <summary>
    ''' Kg and Lbs are separate fields, and no code here converts between them or checks that they
    ''' agree.
    ''' </summary>
    <JsonProperty("kg")>
    Property Kg As Integer

    <JsonProperty("lbs")>
    Property Lbs As Integer
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefSubmittedAt
    ''' <summary>
    ''' The property name Datee differs from its key "date", and only the key is matched in JSON.
    ''' The value stays a String, with no date parsing in this class.
    ''' </summary>
    <JsonProperty("date")>
    Property Datee As String

    <JsonProperty("timezone_type")>
    Property TimezoneType As Integer

    <JsonProperty("timezone")>
    Property Timezone As String
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefAirline
    ''' <summary>
    ''' Id is an Integer here, while both airport classes hold their Id as a String.
    ''' </summary>
    <JsonProperty("id")>
    Property Id As Integer

    <JsonProperty("icao")>
    Property Icao As String

    <JsonProperty("iata")>
    Property Iata As String

    <JsonProperty("name")>
    Property Name As String

    <JsonProperty("country")>
    Property Country As String

    <JsonProperty("logo")>
    Property Logo As String
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefDptAirport
    ''' <summary>
    ''' PrefDptAirport and PrefArrAirport declare the same keys with the same types, so a mapping
    ''' changed in one is not reflected in the other.
    ''' </summary>
    <JsonProperty("id")>
    Property Id As String

    <JsonProperty("iata")>
    Property Iata As String

    <JsonProperty("icao")>
    Property Icao As String

    <JsonProperty("name")>
    Property Name As String

    <JsonProperty("location")>
    Property Location As String

    <JsonProperty("country")>
    Property Country As String

    <JsonProperty("timezone")>
    Property Timezone As String

    ''' <summary>
    ''' Hub comes out False when the key is absent, the same as an explicit false.
    ''' </summary>
    <JsonProperty("hub")>
    Property Hub As Boolean

    <JsonProperty("lat")>
    Property Lat As Double

    <JsonProperty("lon")>
    Property Lon As Double

    ''' <summary>
    ''' The ground handling cost is an Integer, while the three fuel costs below are Double and keep
    ''' their fractions.
    ''' </summary>
    <JsonProperty("ground_handling_cost")>
    Property GroundHandlingCost As Integer

    <JsonProperty("fuel_100ll_cost")>
    Property Fuel100llCost As Double

    <JsonProperty("fuel_jeta_cost")>
    Property FuelJetaCost As Double

    <JsonProperty("fuel_mogas_cost")>
    Property FuelMogasCost As Double
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefArrAirport
    ''' <summary>
    ''' Mirrors PrefDptAirport key for key.
    ''' </summary>
    <JsonProperty("id")>
    Property Id As String

    <JsonProperty("iata")>
    Property Iata As String

    <JsonProperty("icao")>
    Property Icao As String

    <JsonProperty("name")>
    Property Name As String

    <JsonProperty("location")>
    Property Location As String

    <JsonProperty("country")>
    Property Country As String

    <JsonProperty("timezone")>
    Property Timezone As String

    <JsonProperty("hub")>
    Property Hub As Boolean

    <JsonProperty("lat")>
    Property Lat As Double

    <JsonProperty("lon")>
    Property Lon As Double

    <JsonProperty("ground_handling_cost")>
    Property GroundHandlingCost As Integer

    <JsonProperty("fuel_100ll_cost")>
    Property Fuel100llCost As Double

    <JsonProperty("fuel_jeta_cost")>
    Property FuelJetaCost As Double

    <JsonProperty("fuel_mogas_cost")>
    Property FuelMogasCost As Double
End Class
'//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class PrefUser
    <JsonProperty("id")>
    Property Id As Integer

    <JsonProperty("name")>
    Property Name As String

    ''' <summary>
    ''' Both airport ids are Strings, the same type as the Id of the two airport classes.
    ''' </summary>
    <JsonProperty("home_airport_id")>
    Property HomeAirportId As String

    <JsonProperty("curr_airport_id")>
    Property CurrAirportId As String
End Class
