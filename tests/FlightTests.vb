Imports FSUIPC

''' <summary>
''' Each test starts a flight from the Parked state and then sends one simulator sample per Tick. It
''' checks the results in the log file, the form, the XML report and the events of the PIREP held by
''' the test server.
''' </summary>
Public Class FlightTests
    ' Parked at EGLL: on the ground, parking brake set, 10000 lbs of fuel.
    Private Shared ReadOnly Parked As String() = {"0560=" & CLng(51.4775 * 10001750.0 * 65536.0 * 65536.0 / 90), "0366=1", "0BC8=32767", "126C=10000", "0C1A=256", "3D00=Test Aircraft"}

    Private Shared Function Main() As ZenroRio.FrmMain
        Return Forms.FrmMain
    End Function

    Private Shared Sub Tick(ParamArray changes As String())
        ' Changes replace the Parked line that has the same four-character offset, and the other
        ' changes are appended. Changes are therefore not cumulative: Tick("0BC8=0") followed by
        ' Tick() sets the parking brake again, which is why later tests repeat "0366=0" on every
        ' tick.
        Simulate(Parked.Where(Function(p) Not changes.Any(Function(c) c.Substring(0, 4) = p.Substring(0, 4))).Concat(changes).ToArray())
        ' Calling the timer's protected OnTick takes one sample at once instead of waiting for the
        ' timer interval.
        Raise(Main.TmrGetDataFromFs, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>Chooses the first bid, connects to the simulator and starts the flight.</summary>
    Private Shared Function StartFlight() As Newtonsoft.Json.Linq.JObject
        SelectVa("key-jane")
        Raise(Main.DataGridBids, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        ' The simulator lines must exist before connecting, because FSUIPCConnection.Open throws
        ' when FSUIPC_SIM_FILE names no existing file.
        Simulate(Parked)
        Main.ConnectToFSToolStripMenuItem.PerformClick()
        Main.BtnStartFlight.PerformClick()
        ' The first sample sees the parked state, and every test below expects "Parking Brake Set"
        ' as the first event.
        Tick()
        ' The PIREP is looked up by PublicVariables.PirepID, so starting the flight must have
        ' stored the id the server returned, such as "pirep1" for the first prefile.
        Return Server().Pireps(PublicVariables.PirepID)
    End Function

    Private Shared Function Events(pirep As Newtonsoft.Json.Linq.JObject) As String()
        ' The event texts come back in the order they were sent, because each acars/events post is
        ' appended to the list.
        Return pirep("events").Select(Function(e) CStr(e("event"))).ToArray()
    End Function

    <Fact>
    Public Sub ConnectingWithoutASimulatorTellsTheUserAndStaysDisconnected()
        ' Pointing FSUIPC_SIM_FILE at a missing file makes Open throw.
        Environment.SetEnvironmentVariable("FSUIPC_SIM_FILE", IO.Path.Combine(IO.Path.GetTempPath(), "no-such-simulator.txt"))
        ' The flag is reset because module state survives from earlier tests.
        FsuipcData.fsconectionstatus = False
        ' Exactly one message box is expected, so the failure must be reported only once.
        Dim messages = AnswerMessageBoxes(Sub() Main.ConnectToFSToolStripMenuItem.PerformClick())
        Assert.Single(messages)
        Assert.StartsWith("Could not connect to the flight simulator", messages(0))
        Assert.False(FsuipcData.fsconectionstatus)
        Assert.False(Main.FSuipcConnected.Available)
    End Sub

    <Fact>
    Public Sub StartingAFlightPrefilesTheBidAndOpensTheLiveFlight()
        Dim pirep = StartFlight()
        Assert.True(FsuipcData.fsconectionstatus)
        Assert.True(Main.FSuipcConnected.Available)
        ' The first bid's flight and airports reach the prefile body that the server stored.
        Assert.Equal({"flt-101", "EGLL", "LFPG", "11"}, {CStr(pirep("flight_id")), CStr(pirep("dpt_airport_id")), CStr(pirep("arr_airport_id")), CStr(pirep("aircraft_id"))})
        Assert.Equal("EGLL 151220Z 24012KT 9999 FEW030 09/04 Q1018", Main.RichDepMetar.Text)
        Assert.Equal("LFPG 151230Z 22008KT CAVOK 08/02 Q1020", Main.RichArrMetar.Text)
        Assert.Same(Main.TabLiveFlight, Main.NaviGationTabs.SelectedTab)
        Assert.True(Main.BtnStopFlightRecording.Visible)
        ' Starting the flight must enable all three timers; And evaluates every operand here.
        Assert.True(Main.TmrGetDataFromFs.Enabled And Main.TmrAcars.Enabled And Main.TmrCheckPause.Enabled)
        ' The report file named by reportname(dep, arr) must already contain the aircraft title
        ' from offset 3D00.
        Assert.Contains("Test Aircraft", File.ReadAllText(UiFunctions.reportname("EGLL", "LFPG")))
    End Sub

    <Fact>
    Public Sub AChangeInTheSimulatorIsLoggedEverywhere()
        Dim pirep = StartFlight()
        ' Only the parking brake changes; the aircraft stays on the ground.
        Tick("0BC8=0")
        Assert.Contains("Parking Brake Released", File.ReadAllText(UiFunctions.logname("EGLL", "LFPG")))
        Assert.Contains("Parking Brake Released", Main.TxtMainFlightLog.Text)
        ' In the XML report the entry is expected to be followed directly by an asterisk.
        Assert.Contains("Parking Brake Released*", XDocument.Load(UiFunctions.reportname("EGLL", "LFPG")).Root.Element("log").Value)
        ' Exactly two events are expected, so no other change may raise one on these ticks.
        Assert.Equal({"Parking Brake Set", "Parking Brake Released"}, Events(pirep))
    End Sub

    <Fact>
    Public Sub TakeoffAndLandingAreLoggedWithTheLandingRate()
        Dim pirep = StartFlight()
        ' Airspeed raw 150 * 128 = 19200 gives 19200 / 128 = 150 knots in getAirspeed, the value
        ' shown in the takeoff event.
        Tick("0366=0", "02BC=" & 150 * 128)
        Assert.True(FsuipcData.tookof And FsuipcData.departed)
        Assert.NotEqual("", Main.TxtMainActDepTime.Text)
        ' Touchdown at 2 m/s down: -394 feet per minute.
        Tick("0366=1", "030C=" & -2 * 256)
        ' Raw -2 * 256 = -512, and FeetPerMinute gives -512 / 256 * 60 * 3.28084 = -393.7, which
        ' rounds to -394.
        Assert.Equal(-394, FsuipcData.LandingRate)
        Assert.NotEqual("", Main.TxtMainActArrivalTime.Text)
        Assert.Equal({"Parking Brake Set", "Take Off @ 150 Knots", "Landed @ -394 fpm"}, Events(pirep))
    End Sub

    <Fact>
    Public Sub LandingLightsSwitchedAgainstTheFL100RuleAreWarned()
        Dim pirep = StartFlight()
        ' Inverts getaltitude: 12000 ft is 3657.6 m, times 2^32 as raw. getaltitude gives 3657.6 *
        ' 3.28084 = 12000 back.
        Dim feet = Function(ft As Integer) "0570=" & CLng(ft * 0.3048 * 65536.0 * 65536.0)
        ' First the aircraft climbs above 12000 ft with the lights at 0, then the lights are
        ' switched on while still above.
        Tick("0366=0", feet(12000))
        Tick("0366=0", feet(12000), "0D0C=4")
        Assert.True(Main.radiolandinglightonabove.Checked)
        ' Below 10000 ft the lights are still on for one tick, then switched off.
        Tick("0366=0", feet(5000), "0D0C=4")
        Tick("0366=0", feet(5000))
        Assert.True(Main.radiolandinglaightoffbe.Checked)
        ' Parked has no 02BC line, and an offset missing from the simulator lines reads 0, so
        ' takeoff is logged at 0 knots. The trailing spaces in the light events must match
        ' exactly.
        Assert.Equal({"Parking Brake Set", "Take Off @ 0 Knots", "Landing Lights ON above FL100 ", "Landing light OFF Below Fl100 "}, Events(pirep))
    End Sub

    <Fact>
    Public Sub StopRecordingFilesThePirepWithTheFuelUsed()
        Dim pirep = StartFlight()
        ' Fuel drops from Parked's 10000 to 8200, so 10000 - 8200 = 1800 is expected as used.
        Tick("126C=8200")
        Assert.Equal("1800", Main.TxtMainFuelUsed.Text)
        Main.BtnStopFlightRecording.PerformClick()
        ' Filing must send fuel_used and flight_time; no time is flown between these ticks.
        Assert.Equal({"filed", "1800", "0"}, {CStr(pirep("state")), CStr(pirep("fuel_used")), CStr(pirep("flight_time"))})
        Assert.False(Main.TmrGetDataFromFs.Enabled Or Main.TmrAcars.Enabled Or Main.TmrCheckPause.Enabled)
        Assert.True(Main.BtnClearInformation.Visible)
    End Sub

    <Fact>
    Public Sub ACrashStopsRecordingClosesTheReportAndFilesThePirep()
        Dim pirep = StartFlight()
        ' A nonzero crash offset alone must stop the flight and file it, without a click.
        Tick("0840=1")
        Assert.Equal("filed", CStr(pirep("state")))
        Assert.Contains("Crashed !!", Events(pirep))
        Dim log = XDocument.Load(UiFunctions.reportname("EGLL", "LFPG")).Root.Element("log").Value
        ' The report must be closed with its final tag even when the flight ends in a crash.
        Assert.EndsWith("</xmlreport>", log)
        ' The flight time is the time flown, not the clock time of the crash.
        Assert.Contains("<Flighttime>0:00</Flighttime>", log)
        ' Or evaluates all three timers, so any one left running fails the test.
        Assert.False(Main.TmrGetDataFromFs.Enabled Or Main.TmrAcars.Enabled Or Main.TmrCheckPause.Enabled)
        Assert.True(Main.lblcrash.Visible)
        Assert.True(Main.BtnClearInformation.Visible)
    End Sub

    <Fact>
    Public Sub AFlightLogIsReadWhateverTheOrderAndSpacingOfItsElements()
        ' Flighttime comes before PilotID here, and there is no whitespace between elements, to
        ' show that pirepdecode finds elements by name.
        Dim logFile = IO.Path.GetTempFileName()
        File.WriteAllText(logFile, "<pirep><Flighttime>1:05</Flighttime><PilotID>ZRA007</PilotID></pirep>")
        Flightlog.pirepdecode(logFile)
        Assert.Equal({"1:05", "ZRA007"}, {Flightlog.xmlflighttime, Flightlog.xmlpilotid})
    End Sub
End Class
