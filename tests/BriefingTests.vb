''' <summary>
''' Drives the bid and briefing part of the main form through its own handlers and checks what lands
''' on screen and in the shared modules. Choosing a VA by API key fills the status label and the bid
''' grid. Double-clicking a bid row fills the briefing boxes, PublicVariables and the departure and
''' arrival in FsuipcData. The subfleet combo then drives the aircraft combo and aircraft_id.
''' Because these values live in modules, each test selects the VA and the bid again rather than
''' relying on an earlier test.
''' </summary>
Public Class BriefingTests
    <Fact>
    Public Sub SelectingAVaShowsThePilotAndTheBids()
        SelectVa("key-jane")
        Dim main = Forms.FrmMain
        Assert.Equal("Jane Pilot located at EGLL", main.ToolStripStatusNameLabel.Text)
        ' Cells are read by the column name "Flight Number", and the expected array fixes the row
        ' order: ZRA101 is row 0 and ZRA202 is row 1.
        Assert.Equal({"ZRA101", "ZRA202"}, main.DataGridBids.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Flight Number").Value.ToString).ToArray())
        ' The first grid column is expected to stay hidden.
        Assert.False(main.DataGridBids.Columns(0).Visible)
    End Sub

    <Fact>
    Public Sub DoubleClickingABidFillsTheBriefing()
        SelectVa("key-jane")
        Dim main = Forms.FrmMain
        ' The event args are column 1 and row 1, so this opens the second bid, ZRA202, which is
        ' what the briefing boxes below expect.
        Raise(main.DataGridBids, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 1))
        Assert.Same(main.TabBriefing, main.NaviGationTabs.SelectedTab)
        ' The flight number box shows "ZRA202", while PublicVariables.flightnumber below holds
        ' only "202", so the airline code is kept out of that variable. Control names such as
        ' TxtFlightBriefingSchedAltitide must be written exactly as the form declares them.
        Assert.Equal({"Zenro Air", "ZRA202", "LFPG", "EDDF", "EDDK", "11:30", "12:45", "75", "350", "ATREX UT225 VESAN UL613 SOVAT"},
                     {main.TxtFlightBriefingAirline.Text, main.TxtFlightBriefingFlightNumber.Text, main.TxtFlightBriefingDeparture.Text,
                      main.TxtFlightBriefingArrival.Text, main.TxtFlightBriefingAlternate.Text, main.TxtFlightBriefingDepTime.Text,
                      main.TxtFlightBriefingArrTime.Text, main.TxtFlightBriefingSchedFlightTime.Text,
                      main.TxtFlightBriefingSchedAltitide.Text, main.TxtFlightBriefingtRoute.Text})
        ' IcaoDep and IcaoArr in FsuipcData must equal dpt_airport_id and arr_airport_id, so
        ' opening a bid also sets the airports used when the flight is recorded.
        Assert.Equal({"flt-202", "202", "1", "LFPG", "EDDF", "350", "75", "LFPG", "EDDF"},
                     {PublicVariables.flight_id, PublicVariables.flightnumber, PublicVariables.airline_id, PublicVariables.dpt_airport_id,
                      PublicVariables.arr_airport_id, PublicVariables.level, PublicVariables.planned_flight_time, FsuipcData.IcaoDep, FsuipcData.IcaoArr})
        Assert.Equal(240, PublicVariables.flightdistance)
        ' Opening ZRA202 is expected to preselect this subfleet without any user choice.
        Assert.Equal("Boeing 737-800", main.CombSubFleet.Text)
    End Sub

    <Fact>
    Public Sub ChoosingASubfleetListsItsAircraftAndChoosingOneSetsTheAircraftId()
        SelectVa("key-jane")
        Dim main = Forms.FrmMain
        ' Row 0 is ZRA101, the first bid.
        Raise(main.DataGridBids, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal({"Airbus A320", "Boeing 737-800"}, main.CombSubFleet.Items.Cast(Of Object).Select(Function(s) main.CombSubFleet.GetItemText(s)).ToArray())
        Assert.Equal({"G-ZRAA", "G-ZRAB"}, main.CombAircraft.Items.Cast(Of Object).Select(Function(a) main.CombAircraft.GetItemText(a)).ToArray())
        ' Setting SelectedIndex raises the combo's change handling. The aircraft list is refilled
        ' with the second subfleet's single aircraft, and the test expects aircraft_id to be set
        ' without touching CombAircraft.
        main.CombSubFleet.SelectedIndex = 1
        Assert.Equal({"G-ZRBA"}, main.CombAircraft.Items.Cast(Of Object).Select(Function(a) main.CombAircraft.GetItemText(a)).ToArray())
        Assert.Equal("21", PublicVariables.aircraft_id)
    End Sub

    <Fact>
    Public Sub MetarsComeFromTheServiceTheSettingNames()
        Server()
        Assert.Equal("EGLL 151220Z 24012KT 9999 FEW030 09/04 Q1018", DBFunctions.downloadmetar("EGLL"))
        ' KXYZ is a station with no METAR, and the expected fallback text ends with the requested
        ' station id.
        Assert.Equal("No metar available for KXYZ", DBFunctions.downloadmetar("KXYZ"))
    End Sub
End Class
