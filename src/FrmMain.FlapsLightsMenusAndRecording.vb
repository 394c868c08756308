' Records a simulated flight from the main form, taking input from the user and from the simulator
' through FSUIPC. Double-clicking a bid loads its flight into the briefing and into
' PublicVariables and FsuipcData, including the IcaoDep and IcaoArr that name the log file. After
' the simulator is connected, BtnStartFlight prefiles and starts the flight, and TmrGetDataFromFs
' then copies simulator values into checkboxes, the flaps bar and text boxes. Each control's
' change handler logs its event to a text file, the on-screen log, the FlightLog string with its
' XML report, and an ACARS event. BtnStopFlightRecording stops the timers and files the report,
' and BtnClearInformation resets the form.
Imports System.IO
Imports Newtonsoft.Json
Imports FSUIPC

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Logs a flaps change to the same four places as LogEvent, firing whenever the tick changes
    ''' the bar's value. Position 0 and positions 1 to 30 have separate branches that differ only in
    ''' wording; a bar value above 30 matches no case and logs nothing.
    ''' </summary>
    Private Sub FlapsBar_ValueChanged(sender As Object, e As EventArgs) Handles FlapsBar.ValueChanged

        Dim flapsposition As Integer = FlapsBar.Value
        Select Case flapsposition
            Case 0
                ' Altitude and airspeed are read when the event fires, so the line records the
                ' aircraft's state at that moment. The file line ends in vbNewLine, while the
                ' FlightLog entry below ends in "*".
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Flaps 0 Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts" + vbNewLine

                ' logname builds the file path from IcaoDep and IcaoArr, so these must be set, as
                ' the bid double-click does, before any event is logged; the True argument appends
                ' instead of overwriting.
                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                ' readLog reloads the log box; moving the caret to the end and scrolling keeps the
                ' newest line in view.
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                ' FlightLog gathers every entry, separated by "*", and the whole string is written
                ' into the XML report's log each time.
                PublicVariables.FlightLog += DateTime.Now.ToString("HH:mm") & " Flaps 0 Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts" + "*"
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                ' The ACARS event carries the current position and the same text without the time
                ' prefix.
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Flaps 0 Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts")
            Case 1 To 30
                ' For example, with the bar at 15 this writes "14:05 Flaps 15 Selected at 3000ft
                ' and 180kts", using the current time, altitude and airspeed.
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Flaps " & flapsposition & " Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                PublicVariables.FlightLog += DateTime.Now.ToString("HH:mm") & " Flaps " & flapsposition & " Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts" + "*"
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Flaps " & flapsposition & " Selected at " & FsuipcData.getaltitude() & "ft and " & FsuipcData.getAirspeed() & "kts")
        End Select


    End Sub

    ''' <summary>
    ''' Unlike the strobe, navigation and beacon handlers, this one logs whatever fsconectionstatus
    ''' is. CheckState.Indeterminate matches neither branch and logs nothing.
    ''' </summary>
    Private Sub ChkSpoilers_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSpoilers.CheckedChanged

        If ChkSpoilers.CheckState = CheckState.Checked Then
            Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Spoilers Armed" + vbNewLine

            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()

            Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Spoilers Armed" + "*"
            PublicVariables.FlightLog += TxtLog
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Spoilers Armed")
        ElseIf ChkSpoilers.CheckState = CheckState.Unchecked Then
            Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Spoilers Disarmed" + vbNewLine

            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()

            Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Spoilers Disarmed" + "*"
            PublicVariables.FlightLog += TxtLog
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Spoilers Disarmed")
        End If

    End Sub

    ''' <summary>
    ''' Like the spoiler handler, this logs whether or not the simulator is connected. The ON and
    ''' OFF lines both include the altitude at the moment of the change.
    ''' </summary>
    Private Sub chktaxilights_CheckStateChanged(sender As Object, e As EventArgs) Handles chktaxilights.CheckStateChanged
        If chktaxilights.CheckState = CheckState.Checked Then
            Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Taxi Lights ON at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()

            Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Taxi Lights ON at " & FsuipcData.getaltitude() & " Feet" + "*"
            PublicVariables.FlightLog += TxtLog
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Taxi Lights ON at " & FsuipcData.getaltitude() & " Feet")
        ElseIf chktaxilights.CheckState = CheckState.Unchecked Then
            Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Taxi Lights OFF at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()

            Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Taxi Lights OFF at " & FsuipcData.getaltitude() & " Feet" + "*"
            PublicVariables.FlightLog += TxtLog
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Taxi Lights OFF at " & FsuipcData.getaltitude() & " Feet")
        End If
    End Sub

    ''' <summary>
    ''' Only logs while fsconectionstatus is True, so a strobe change made while disconnected is not
    ''' recorded.
    ''' </summary>
    Private Sub chkstrobes_CheckStateChanged(sender As Object, e As EventArgs) Handles chkstrobes.CheckStateChanged
        If FsuipcData.fsconectionstatus Then
            If chkstrobes.CheckState = CheckState.Checked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Strobe Lights ON at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Strobe Lights ON at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Strobe Lights ON at " & FsuipcData.getaltitude() & " Feet")
            ElseIf chkstrobes.CheckState = CheckState.Unchecked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Strobe Lights OFF at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Strobe Lights OFF at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Strobe Lights OFF at " & FsuipcData.getaltitude() & " Feet")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same connection guard and logging steps as the strobe handler.
    ''' </summary>
    Private Sub chknavigation_CheckStateChanged(sender As Object, e As EventArgs) Handles chknavigation.CheckStateChanged
        If FsuipcData.fsconectionstatus Then
            If chknavigation.CheckState = CheckState.Checked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Navigation Lights ON at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Navigation Lights ON at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Navigation Lights ON at " & FsuipcData.getaltitude() & " Feet")
            ElseIf chknavigation.CheckState = CheckState.Unchecked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Navigation Lights OFF at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Navigation Lights OFF at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Navigation Lights OFF at " & FsuipcData.getaltitude() & " Feet")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same connection guard and logging steps as the strobe handler.
    ''' </summary>
    Private Sub ChkBeacon_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkBeacon.CheckStateChanged
        If FsuipcData.fsconectionstatus Then
            If ChkBeacon.CheckState = CheckState.Checked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Beacon Lights ON at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Beacon Lights ON at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Beacon Lights ON at " & FsuipcData.getaltitude() & " Feet")
            ElseIf ChkBeacon.CheckState = CheckState.Unchecked Then
                Dim TxtWriteLog As String = DateTime.Now.ToString("HH:mm") & " Beacon Lights OFF at " & FsuipcData.getaltitude() & " Feet" + vbNewLine

                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), TxtWriteLog, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()

                Dim TxtLog As String = DateTime.Now.ToString("HH:mm") & " Beacon Lights OFF at " & FsuipcData.getaltitude() & " Feet" + "*"
                PublicVariables.FlightLog += TxtLog
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Beacon Lights OFF at " & FsuipcData.getaltitude() & " Feet")
            End If
        End If
    End Sub

    Private Sub combflighttype_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles combflighttype.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user picks an item, so flight_type is not
        ' changed when the list is filled from code.
        PublicVariables.flight_type = CStr(combflighttype.SelectedValue)
    End Sub

    Private Sub TmrAcars_Tick(sender As Object, e As EventArgs) Handles TmrAcars.Tick
        ' Sends one ACARS position update per tick until BtnStopFlightRecording stops the timer.
        Acars.AcarsPositionUpdateSub()
    End Sub

    Private Sub BtnStopFlightRecording_Click(sender As Object, e As EventArgs) Handles BtnStopFlightRecording.Click
        ' The timers stop before the report is filed, so no data read or position update runs
        ' during or after filing.
        TmrGetDataFromFs.Stop()
        TmrAcars.Stop()
        TmrCheckPause.Stop()
        Acars.FileReport()
        ' After filing, the Stop button is hidden and the Clear button is shown, so the form must
        ' be cleared before the next flight.
        BtnStopFlightRecording.Visible = False
        BtnClearInformation.Visible = True
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Builds the virtual-airline menu before ValueSelect runs when the form loads.
        UiFunctions.CreateVaDropDown(SelectVAToolStripMenuItem)
        UiFunctions.ValueSelect()
    End Sub

    Private Sub AddVirtualAirlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddVirtualAirlineToolStripMenuItem.Click
        ' An empty FromPage opens FrmAddVa in add mode.
        PublicVariables.FromPage = ""
        FrmAddVa.Show()
    End Sub

    Private Sub ManageVAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageVAsToolStripMenuItem.Click
        FrmManageVa.Show()
    End Sub

    ''' <summary>
    ''' Loads the bid's flight (hidden FlightID column) into the Flight Briefing tab and into the
    ''' values that the prefile and startflight read.
    ''' </summary>
    Private Sub DataGridBids_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridBids.CellDoubleClick
        ' A double-click on the column header row gives RowIndex -1, so it is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' The hidden FlightID cell's value is passed as a string, and the result is kept in
        ' PublicVariables.FlightInfo, whose data member holds the flight.
        PublicVariables.FlightInfo = DBFunctions.GetFlightInfo(DataGridBids.Rows(e.RowIndex).Cells("FlightID").Value.ToString)
        Dim flight = PublicVariables.FlightInfo.data
        TxtFlightBriefingAirline.Text = flight.airline.Name
        ' The briefing shows the airline ICAO joined to the number, for example "ABC" and "123"
        ' giving "ABC123", while PublicVariables.flightnumber below keeps only the number.
        TxtFlightBriefingFlightNumber.Text = flight.airline.icao & flight.FlightNumber
        TxtFlightBriefingDeparture.Text = flight.DptAirportId
        TxtFlightBriefingArrival.Text = flight.ArrAirportId
        TxtFlightBriefingAlternate.Text = flight.AltAirportId
        TxtFlightBriefingDepTime.Text = flight.DptTime
        TxtFlightBriefingArrTime.Text = flight.ArrTime
        TxtFlightBriefingSchedFlightTime.Text = flight.FlightTime
        TxtFlightBriefingSchedAltitide.Text = flight.Level
        TxtFlightBriefingtRoute.Text = flight.Route
        PublicVariables.flight_id = flight.Id
        PublicVariables.flightnumber = flight.FlightNumber
        PublicVariables.airline_id = flight.AirlineId
        PublicVariables.dpt_airport_id = flight.DptAirportId
        PublicVariables.arr_airport_id = flight.ArrAirportId
        PublicVariables.level = flight.Level
        PublicVariables.route = flight.Route
        PublicVariables.planned_flight_time = flight.FlightTime
        ' The distance is stored in nautical miles.
        PublicVariables.flightdistance = flight.Distance.Nmi
        ' startflight empties the log under the airport ids but writes it under IcaoDep and
        ' IcaoArr, so both name the same airports.
        FsuipcData.IcaoDep = flight.DptAirportId
        FsuipcData.IcaoArr = flight.ArrAirportId
        CombSubFleet.DisplayMember = "Name"
        ' DisplayMember is set before DataSource so the list shows names at once; binding selects
        ' the first subfleet, whose SelectedIndexChanged handler then fills the aircraft list.
        CombSubFleet.DataSource = flight.Subfleets
        NaviGationTabs.SelectedTab = TabBriefing
    End Sub

    Private Sub CombSubFleet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CombSubFleet.SelectedIndexChanged
        ' SelectedItem is Nothing while the list is empty or being rebound, and the late-bound
        ' Aircraft access below would fail on Nothing.
        If CombSubFleet.SelectedItem Is Nothing Then Exit Sub
        CombAircraft.DisplayMember = "Registration"
        ' SelectedItem is typed Object, so Aircraft is resolved by late binding at run time.
        CombAircraft.DataSource = CombSubFleet.SelectedItem.Aircraft
    End Sub

    Private Sub CombAircraft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CombAircraft.SelectedIndexChanged
        If CombAircraft.SelectedItem Is Nothing Then Exit Sub
        ' Each rebinding of CombAircraft, such as after a subfleet change, updates aircraft_id to
        ' the newly selected aircraft.
        PublicVariables.aircraft_id = CombAircraft.SelectedItem.Id
    End Sub

    Private Sub ConnectToFSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectToFSToolStripMenuItem.Click
        Try
            ' Only an FSUIPCException is caught; on failure the status stays False and the
            ' indicator is hidden, so the timers and guarded handlers stay idle.
            FSUIPCConnection.Open()
            FsuipcData.fsconectionstatus = True
            FSuipcConnected.Visible = True
        Catch ex As FSUIPCException
            FsuipcData.fsconectionstatus = False
            FSuipcConnected.Visible = False
            MsgBox("Could not connect to the flight simulator: " & ex.Message)
        End Try
    End Sub

    Private Sub BtnStartFlight_Click(sender As Object, e As EventArgs) Handles BtnStartFlight.Click
        ' The PIREP id that Prefile keeps names every ACARS call of the flight.
        Acars.Prefile()
        ' startflight keeps the start position, so the simulator is read first, as Acars does.
        If FsuipcData.fsconectionstatus Then FSUIPCConnection.Process()
        UiFunctions.startflight()
        ' The Stop button is shown only after the flight has started.
        BtnStopFlightRecording.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the simulator and sets the state controls, whose handlers log each change. The crash
    ''' comes last, because its handler closes the report.
    ''' </summary>
    Private Sub TmrGetDataFromFs_Tick(sender As Object, e As EventArgs) Handles TmrGetDataFromFs.Tick
        ' Every read below relies on an open connection, so ticks while disconnected change
        ' nothing.
        If Not FsuipcData.fsconectionstatus Then Exit Sub
        ' Process refreshes the FSUIPC offsets in one exchange, and each .Value below reads that
        ' snapshot.
        FSUIPCConnection.Process()
        ' The lights value is read once as a bit field: 1 is navigation, 2 beacon, 4 landing, 8
        ' taxi and 16 strobe. For example, 10 (8 + 2) checks taxi and beacon and unchecks the
        ' rest.
        Dim lights As Integer = FsuipcData.lights.Value
        Dim altitude As Integer = FsuipcData.getaltitude()
        ' Setting CheckState raises a control's CheckStateChanged only when the state actually
        ' changes, so each handler logs once per transition rather than on every tick.
        chkonground.CheckState = StateOf(FsuipcData.onground.Value = 1)
        ' The brake counts as set only when the value is exactly 32767; any other value unchecks
        ' it.
        chkbrakes.CheckState = StateOf(FsuipcData.parkingbrake.Value = 32767)
        chknavigation.CheckState = StateOf((lights And 1) <> 0)
        ChkBeacon.CheckState = StateOf((lights And 2) <> 0)
        chklandinglights.CheckState = StateOf((lights And 4) <> 0)
        chktaxilights.CheckState = StateOf((lights And 8) <> 0)
        chkstrobes.CheckState = StateOf((lights And 16) <> 0)
        Engine1.CheckState = StateOf(FsuipcData.engine1.Value = 1)
        Engine2.CheckState = StateOf(FsuipcData.engine2.Value = 1)
        Engine3.CheckState = StateOf(FsuipcData.engine3.Value = 1)
        Engine4.CheckState = StateOf(FsuipcData.engine4.Value = 1)
        ' Any positive gear value checks the box.
        chkgear.CheckState = StateOf(FsuipcData.gear.Value > 0)
        ' The raw value is scaled onto the bar's range. For example, with Maximum 30, 16383 gives
        ' 30 and 8192 gives Round(15.0009) = 15; Math.Round sends exact halves to the even number.
        FlapsBar.Value = CInt(Math.Round(FsuipcData.flaps.Value * FlapsBar.Maximum / 16383))
        ChkSpoilers.CheckState = StateOf(FsuipcData.spoilers.Value = 1)
        ChkFlightDataStall.CheckState = StateOf(FsuipcData.stall.Value = 1)
        ChkFlightDataOverSpeed.CheckState = StateOf(FsuipcData.overspeed.Value = 1)
        ChkFlightDataSlew.CheckState = StateOf(FsuipcData.slew.Value <> 0)
        txtsimrate.Text = FsuipcData.simrate.Value
        ' At exactly 10000 feet, both boxes are unchecked.
        chklandinglightonafl100.CheckState = StateOf(altitude > 10000)
        chklandinglightoffbellowfl100.CheckState = StateOf(altitude < 10000)
        TxtAlt.Text = altitude
        TxtMainFligtTime.Text = FlightTimeText()
        ' The first tick after the field is cleared captures the starting fuel; it then stays
        ' fixed, so fuel used is start minus current. For example, 12000 minus 11500 gives 500
        ' lbs, and 500 × 0.45359237 = 226.8, which rounds to 227 kg.
        If TxtMainFuelStart.Text = "" Then TxtMainFuelStart.Text = FsuipcData.fuel.Value
        FsuipcData.fuelconsumedlbs = TxtMainFuelStart.Text - FsuipcData.fuel.Value
        FsuipcData.fuelconsumed = Math.Round(FsuipcData.fuelconsumedlbs * 0.45359237)
        TxtMainFuelUsed.Text = FsuipcData.fuelconsumedlbs
        ' Checking the crash box starts the crash handler, which closes the report.
        ChkFlightDataCrash.CheckState = StateOf(FsuipcData.crashed.Value <> 0)
    End Sub

    Private Sub TmrCheckPause_Tick(sender As Object, e As EventArgs) Handles TmrCheckPause.Tick
        ' No Process call is made here, so the paused value is whatever the last TmrGetDataFromFs
        ' tick read.
        ChkFlightDataFsPaused.CheckState = StateOf(FsuipcData.paused.Value <> 0)
    End Sub

    ''' <summary>
    ''' The state controls are set through CheckState, not Checked: under Mono, setting Checked
    ''' raises no CheckStateChanged.
    ''' </summary>
    Private Shared Function StateOf(isOn As Boolean) As CheckState
        Return If(isOn, CheckState.Checked, CheckState.Unchecked)
    End Function

    ''' <summary>The time flown since startflight, as H:mm.</summary>
    Private Shared Function FlightTimeText() As String
        Dim elapsed = FsuipcData.stopwatch.Elapsed
        ' Hours come from the floored TotalHours rather than Hours, so flights over a day still
        ' add up. For example, 1 h 5 min gives "1:05" and 25 h 3 min gives "25:03".
        Return Math.Floor(elapsed.TotalHours) & ":" & elapsed.Minutes.ToString("00")
    End Function

    ''' <summary>
    ''' Logs one event as the handlers beside it do: a line in the log file, the on-screen log,
    ''' an entry in FlightLog with the XML report, and an ACARS event.
    ''' </summary>
    Private Sub LogEvent(entry As String)
        ' The entry gets the same "HH:mm " prefix as the older handlers; the file line ends in
        ' vbNewLine, while the FlightLog entry ends in "*".
        My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), DateTime.Now.ToString("HH:mm") & " " & entry & vbNewLine, True)
        UiFunctions.readLog()
        TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
        TxtMainFlightLog.ScrollToCaret()
        TxtMainFlightLog.Refresh()
        PublicVariables.FlightLog &= DateTime.Now.ToString("HH:mm") & " " & entry & "*"
        UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
        ' The ACARS event gets the bare entry text, without the time.
        Acars.AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), entry)
    End Sub

    ''' <summary>
    ''' Logs on both transitions with no connection check; the tick sets this box from the parking
    ''' brake value.
    ''' </summary>
    Private Sub chkbrakes_CheckStateChanged(sender As Object, e As EventArgs) Handles chkbrakes.CheckStateChanged
        If chkbrakes.CheckState = CheckState.Checked Then
            LogEvent("Parking Brake Set")
        ElseIf chkbrakes.CheckState = CheckState.Unchecked Then
            LogEvent("Parking Brake Released")
        End If
    End Sub

    ''' <summary>
    ''' Leaving the ground the first time is the takeoff; touching down after it is a landing, with
    ''' its rate from the touchdown vertical speed.
    ''' </summary>
    Private Sub chkonground_CheckStateChanged(sender As Object, e As EventArgs) Handles chkonground.CheckStateChanged
        ' tookof limits the takeoff branch to the first time the aircraft leaves the ground. Every
        ' touchdown after that, such as a bounce, takes the landing branch again and overwrites
        ' LandingRate and the arrival time.
        If chkonground.CheckState = CheckState.Unchecked And FsuipcData.tookof = False Then
            FsuipcData.tookof = True
            ' departed is set together with tookof at the first liftoff.
            FsuipcData.departed = True
            TxtMainActDepTime.Text = DateTime.Now.ToString("HH:mm")
            LogEvent("Take Off @ " & FsuipcData.getAirspeed() & " Knots")
        ElseIf chkonground.CheckState = CheckState.Checked And FsuipcData.tookof = True Then
            ' The raw touchdown value is converted by FsuipcData.FeetPerMinute before it is stored
            ' and logged.
            FsuipcData.LandingRate = FsuipcData.FeetPerMinute(FsuipcData.touchdownrate.Value)
            TxtMainActArrivalTime.Text = DateTime.Now.ToString("HH:mm")
            LogEvent("Landed @ " & FsuipcData.LandingRate & " fpm")
        End If
    End Sub

    ''' <summary>
    ''' Resets the form's controls and buttons for a new flight; the values in PublicVariables and
    ''' FsuipcData stay as they are.
    ''' </summary>
    Private Sub BtnClearInformation_Click(sender As Object, e As EventArgs) Handles BtnClearInformation.Click
        TxtFlightBriefingAirline.ResetText()
        TxtFlightBriefingFlightNumber.ResetText()
        TxtFlightBriefingDeparture.ResetText()
        TxtFlightBriefingAlternate.ResetText()
        TxtFlightBriefingArrival.ResetText()
        TxtFlightBriefingDepTime.ResetText()
        TxtFlightBriefingArrTime.ResetText()
        TxtFlightBriefingSchedFlightTime.ResetText()
        TxtFlightBriefingSchedAltitide.ResetText()
        CombSubFleet.ResetText()
        CombAircraft.ResetText()
        CombSubFleet.Enabled = True
        CombAircraft.Enabled = True
        TxtFlightBriefingtRoute.ResetText()
        RichDepMetar.ResetText()
        RichArrMetar.ResetText()
        TxtMainFlightNo.ResetText()
        TxtMainDepartureIcao.ResetText()
        TxtMainSchDepTime.ResetText()
        TxtMainActDepTime.ResetText()
        TxtMainArrivalIcao.ResetText()
        TxtMainSchArrivalTime.ResetText()
        TxtMainActArrivalTime.ResetText()
        TxtMainFligtTime.ResetText()
        TxtMainSchFlightTime.ResetText()
        ' Clearing the start fuel makes the next data tick capture a new starting value.
        TxtMainFuelStart.ResetText()
        TxtMainFuelUsed.ResetText()
        TxtMainFlightLog.ResetText()
        CombSubFleet.Enabled = True
        CombAircraft.Enabled = True
        lblcrash.Visible = False
        BtnStartFlight.Visible = True
        BtnStopFlightRecording.Visible = False
        BtnClearInformation.Visible = False
        ' Deletes every .txt file directly in UiFunctions.path; subfolders are not searched.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(
            UiFunctions.path, FileIO.SearchOption.SearchTopLevelOnly, "*.txt")

            My.Computer.FileSystem.DeleteFile(foundFile)

        Next


    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only when disposing is True, while the Finally block makes
            ' sure the base form is disposed in every case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
