' Holds the app-wide state that forms and modules share: the selected airline's name, address and
' key, the late-bound JSON results, and the current flight's identifiers, log text and start
' coordinates.
Imports Newtonsoft.Json
Module PublicVariables
    Public VaName, VaAddress, VaApiKey As String
    '**************Json results**************************
    Public UserResult, PilotBids, Flights, FlightInfo As Object
    '****************************************************
    Public Combo1Key As Object, FromPage As String
    Public airline_id, aircraft_id, flight_id,
                      flightnumber, dpt_airport_id, arr_airport_id, level, planned_flight_time,
                      route, flight_type As String
    Public flightdistance As Long
    Public PirepID, FlightLog, startcoordlat, startcoordlon As String
    Public flowndistance As String


End Module
