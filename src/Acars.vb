' Builds the JSON bodies for a pilot report's life cycle and posts them to the airline's web API
' through SendRequest. Prefile sends the planned flight and stores the returned id in
' PublicVariables.PirepID. The position sender, the event sender and FileReport all put that id
' into their request path, so Prefile has to succeed first. Position and event bodies are one-row
' DataSets serialized by Json.NET, while the prefile and file bodies are plain field classes. When
' the simulator link is up, each live update first calls FSUIPCConnection.Process so the
' FsuipcData getters read current values.
Imports System.Text
Imports FSUIPC
Imports Newtonsoft.Json

Module Acars
    ''' <summary>
    ''' Json.NET serializes this class field by field, so each public field name becomes a JSON key
    ''' of the prefile body, such as "flight_number" and "airline_id".
    ''' </summary>
    Public Class _Prefile
        Public flight_number As Short
        Public airline_id As Short
        Public aircraft_id As Short
        Public flight_id As String
        Public dpt_airport_id As String
        Public arr_airport_id As String
        Public level As Integer
        Public planned_flight_time As String
        Public route As String
        Public planned_distance As String
        Public source_name As String
        Public flight_type As Short
    End Class

    ''' <summary>
    ''' Body for the file request; the fields are declared String, so all three values are sent as
    ''' JSON strings.
    ''' </summary>
    Public Class _FilePirep
        Public distance As String
        Public flight_time As String
        Public fuel_used As String

    End Class


    ''' <summary>
    ''' Wraps the seven values in a DataSet holding one table named positions with one row. Json.NET
    ''' writes a DataSet as an object keyed by table name, giving
    ''' {"positions":[{"lat":"1.5","lon":"2.5",...,"transponder":""}]}. The columns have no type
    ''' set, so they are String and every value stays a JSON string.
    ''' </summary>
    Function Serialize_AcarsPositionUpdate(lat_ As String, lon_ As String, heading_ As String, altitude_ As String, vs_ As String, gs_ As String, transponder_ As String)

        Dim positionsDataSet As New DataSet("dataSet")
        positionsDataSet.Namespace = "NetFrameWork"
        Dim positionsTable As New DataTable("positions")

        Dim LatColumn As New DataColumn("lat")
        Dim LonColumn As New DataColumn("lon")
        Dim HeadingColumn As New DataColumn("heading")
        Dim AltColumn As New DataColumn("altitude")
        Dim VsColumn As New DataColumn("vs")
        Dim gsColumn As New DataColumn("gs")
        Dim TransColumn As New DataColumn("transponder")

        Dim row As DataRow

        positionsTable.Columns.Add(LatColumn)
        positionsTable.Columns.Add(LonColumn)
        positionsTable.Columns.Add(HeadingColumn)
        positionsTable.Columns.Add(AltColumn)
        positionsTable.Columns.Add(VsColumn)
        positionsTable.Columns.Add(gsColumn)
        positionsTable.Columns.Add(TransColumn)
        positionsDataSet.Tables.Add(positionsTable)

        ' The loop runs exactly once, so the table always holds a single row.
        For i As Integer = 0 To 0
            row = positionsTable.NewRow
            row("lat") = lat_
            row("lon") = lon_
            row("heading") = heading_
            row("altitude") = altitude_
            row("vs") = vs_
            row("gs") = gs_
            row("transponder") = transponder_

            positionsTable.Rows.Add(row)
        Next i

        positionsDataSet.AcceptChanges()


        Dim json As String = JsonConvert.SerializeObject(positionsDataSet)
        Return (json)

    End Function
    Public Sub AcarsPositionUpdateSub()
        ' Process refreshes the FSUIPC offsets so the getters below return current simulator
        ' values; with no connection the getters are read without a refresh.
        If FsuipcData.fsconectionstatus Then FSUIPCConnection.Process()
        ' SendRequest receives the JSON's UTF-8 bytes, not the text.
        Dim message As Byte() = Encoding.UTF8.GetBytes(Acars.Serialize_AcarsPositionUpdate(
                                    FsuipcData.getlatitude,
                                    FsuipcData.getlongitude,
                                    FsuipcData.getheading,
                                    FsuipcData.getaltitude,
                                    FsuipcData.getverticalspeed,
                                    FsuipcData.getGroundSpeed, ""))

        ' Posts to the position path of the prefiled report; the parsed reply is not kept.
        JsonHelper.ToClass(Of JsonResults)(
                    SendRequest(
                                PublicVariables.VaAddress,
                                PublicVariables.VaApiKey,
                                "pireps/" & PublicVariables.PirepID & "/acars/position", message))

    End Sub

    ''' <summary>
    ''' Copies the planned flight from PublicVariables into a _Prefile. The Short fields take
    ''' narrowing conversions, so a value outside -32768 to 32767 throws during assignment instead
    ''' of being sent.
    ''' </summary>
    Public Function SerializePrefile()
        Dim x As New _Prefile
        x.flight_number = PublicVariables.flightnumber

        x.airline_id = PublicVariables.airline_id
        x.aircraft_id = PublicVariables.aircraft_id
        x.flight_id = PublicVariables.flight_id

        x.dpt_airport_id = PublicVariables.dpt_airport_id

        x.arr_airport_id = PublicVariables.arr_airport_id

        x.level = PublicVariables.level

        x.planned_flight_time = PublicVariables.planned_flight_time
        x.route = PublicVariables.route
        x.planned_distance = PublicVariables.flightdistance
        ' Fixed client name sent with every prefile.
        x.source_name = "EvraTec2"

        x.flight_type = PublicVariables.flight_type

        Dim json As String = JsonConvert.SerializeObject(x)

        Return (json)
    End Function

    ''' <summary>
    ''' Builds the same one-row DataSet shape as the position body, with the table named events,
    ''' giving {"events":[{"lat":...,"lon":...,"event":...}]}.
    ''' </summary>
    Function Serialize_AcarsEventUpdate(lat_ As String, lon_ As String, FSevent_ As String)

        Dim eventsDataSet As New DataSet("dataSet")
        eventsDataSet.Namespace = "NetFrameWork"
        Dim EventTable As New DataTable("events")

        Dim LatColumn As New DataColumn("lat")
        Dim LonColumn As New DataColumn("lon")
        Dim EventColumn As New DataColumn("event")

        Dim row As DataRow

        EventTable.Columns.Add(LatColumn)
        EventTable.Columns.Add(LonColumn)
        EventTable.Columns.Add(EventColumn)

        eventsDataSet.Tables.Add(EventTable)

        For i As Integer = 0 To 0
            row = EventTable.NewRow
            row("lat") = lat_
            row("lon") = lon_
            row("event") = FSevent_

            EventTable.Rows.Add(row)
        Next i

        eventsDataSet.AcceptChanges()


        Dim json As String = JsonConvert.SerializeObject(eventsDataSet)
        Return (json)

    End Function

    Public Function SerializeFilePirep()
        Dim x As New _FilePirep

        ' Takes the flight time from the text shown on the main form, so the filed time is
        ' whatever that text box holds when this runs.
        x.flight_time = UiFunctions.ConvertTimeToMinutes(FrmMain.TxtMainFligtTime.Text) ' minutes

        ' Measures the distance from the start coordinates stored in PublicVariables to the
        ' aircraft's current position.
        x.distance = UiFunctions.Calculatedistance(PublicVariables.startcoordlat, PublicVariables.startcoordlon, FsuipcData.getlatitude, FsuipcData.getlongitude, "N"c)


        x.fuel_used = FsuipcData.fuelconsumedlbs


        Dim json As String = JsonConvert.SerializeObject(x)

        Return (json)
    End Function
    Public Sub AcarsEventUpdateSub(lat_ As String, lon_ As String, FSevent_ As String)
        ' Refreshes simulator data, although the coordinates sent are the caller's arguments.
        If FsuipcData.fsconectionstatus Then FSUIPCConnection.Process()
        Dim message As Byte() = Encoding.UTF8.GetBytes(Acars.Serialize_AcarsEventUpdate(lat_, lon_, FSevent_))

        JsonHelper.ToClass(Of JsonResults)(
                    SendRequest(
                                PublicVariables.VaAddress,
                                PublicVariables.VaApiKey,
                                "pireps/" & PublicVariables.PirepID & "/acars/events", message))

    End Sub

    ''' <summary>
    ''' Sends the prefile and keeps the new report id in PublicVariables.PirepID for the later
    ''' position, event and file calls, then returns that id.
    ''' </summary>
    Function Prefile()
        Dim message As Byte() = Encoding.UTF8.GetBytes(SerializePrefile())


        Dim SendRequestResults As JsonResults
        SendRequestResults = JsonHelper.ToClass(Of JsonResults)(SendRequest(PublicVariables.VaAddress, PublicVariables.VaApiKey, "pireps/prefile", message))
        PublicVariables.PirepID = SendRequestResults.Data.Id
        Prefile = PublicVariables.PirepID


    End Function

    Function FileReport()
        Dim message As Byte() = Encoding.UTF8.GetBytes(SerializeFilePirep())


        Dim SendRequestResults As JsonResults
        SendRequestResults = JsonHelper.ToClass(Of JsonResults) _
        (SendRequest(PublicVariables.VaAddress, PublicVariables.VaApiKey, "pireps/" & PublicVariables.PirepID & "/file", message))
        ' Returns the whole parsed reply, not just the id or a status.
        FileReport = SendRequestResults


    End Function
End Module
