' Turns simulator events, shown on the main form as checkbox and text box changes, into flight log
' entries. Each event takes the same path: a timestamped line is appended to the log file named
' from the departure and arrival ICAO codes, TxtMainFlightLog is scrolled to its end, the same
' text ending in "*" is added to PublicVariables.FlightLog and passed to the XML report, and an
' ACARS event is sent with the current latitude and longitude. Flags in FsuipcData (simraterep,
' the EngineNStarted values, flightstarted) carry state between calls. The crash handler also ends
' recording and closes the report.
Imports System.IO
Imports System.Net.WebSockets
Imports System.Security
Imports System.Text
Imports System.Threading
Imports FSUIPC
Imports Newtonsoft.Json

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on any CheckState change of the stall box. Checked logs the start of a stall and
    ''' Unchecked logs the recovery. Indeterminate matches neither branch, so nothing is logged.
    ''' </summary>
    Private Sub ChkFlightDataStall_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkFlightDataStall.CheckStateChanged
        If ChkFlightDataStall.CheckState = CheckState.Checked Then
            ChkFlightDataStall.Checked = True
            ' The file copy of each entry ends in vbCrLf, so every event takes its own line in the
            ' log file. The report copy built below ends in "*" instead.
            Dim stallstart = DateTime.Now.ToString("HH:mm") + " Stalling " + vbCrLf
            ' Passing True makes WriteAllText append, so the file grows across the flight. Every
            ' handler here calls logname with the same departure and arrival codes, so all events
            ' go to one file.
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), stallstart, True)
            UiFunctions.readLog()
            ' After readLog, the caret is set to TextLength and scrolled into view. This keeps the
            ' end of TxtMainFlightLog visible, and Refresh repaints the box at once instead of
            ' waiting for the next paint cycle.
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim stall = DateTime.Now.ToString("HH:mm") + " Stalling *"
            ' FlightLog holds every report entry in one string, and "*" closes each entry. On each
            ' event the whole string, not only the new entry, goes to FillXmlReport under the
            ' "log" key.
            PublicVariables.FlightLog &= stall
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            ' The ACARS message carries the event text and the position read at that moment, so
            ' the remote record shows where the stall began.
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Stalling")
            ChkFlightDataStall.Checked = True
        ElseIf ChkFlightDataStall.CheckState = CheckState.Unchecked Then
            Dim stallstop = DateTime.Now.ToString("HH:mm") + " Recovered from Stall " + vbCrLf
            ' The recovery line goes to the same file as the stall start, so the pair appears in
            ' time order. This branch does not check that a stall was logged first; any change to
            ' Unchecked is logged as a recovery.
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), stallstop, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim stall = DateTime.Now.ToString("HH:mm") + " Recovered from Stall*"
            PublicVariables.FlightLog &= stall
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Recovered from Stall")

        End If
    End Sub
    ''' <summary>
    ''' Follows the stall handler's pattern for slew mode. Checked logs "Slew Detected", Unchecked
    ''' logs "Slew Stopped", and Indeterminate logs nothing.
    ''' </summary>
    Private Sub ChkFlightDataSlew_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkFlightDataSlew.CheckStateChanged

        If ChkFlightDataSlew.CheckState = CheckState.Checked Then
            ' Assigning True while CheckState is already Checked leaves the state unchanged. The
            ' same assignment is repeated after the report update.
            ChkFlightDataSlew.Checked = True
            Dim slewstarted = DateTime.Now.ToString("HH:mm") + " Slew Detected" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), slewstarted, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim slew = DateTime.Now.ToString("HH:mm") + " Slew Detected *"
            PublicVariables.FlightLog &= slew
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            ChkFlightDataSlew.Checked = True
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Slew Detected")

        ElseIf ChkFlightDataSlew.CheckState = CheckState.Unchecked Then
            ' In the stop branch, the variable named slewstarted holds the "Slew Stopped" text.
            Dim slewstarted = DateTime.Now.ToString("HH:mm") + " Slew Stopped" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), slewstarted, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim slew = DateTime.Now.ToString("HH:mm") + " Slew Stopped *"
            PublicVariables.FlightLog &= slew
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Slew Stopped")

        End If

    End Sub
    ''' <summary>
    ''' Handles only the Checked state of the crash box. It shows the crash label, ends recording,
    ''' stops the timers, writes the closing part of the report and posts to the PIREP file
    ''' endpoint. Unchecking the box afterwards runs none of this code.
    ''' </summary>
    Private Sub ChkFlightDataCrash_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkFlightDataCrash.CheckStateChanged
        If ChkFlightDataCrash.CheckState = CheckState.Checked Then

            ChkFlightDataCrash.Checked = True
            lblcrash.Visible = True

            ' "HH:mm" gives the 24-hour hour and minute, so the label shows the time of the crash
            ' without seconds or date. Nothing in this file hides the label again.
            lblcrash.Text = DateTime.Now.ToString("HH:mm") + " You Crashed "
            ' Recording ends at the crash: flightstarted goes to False and the timers stop before
            ' the final report entry is written.
            FsuipcData.flightstarted = False
            ' The stop button is hidden and the clear button shown, because recording already
            ' ended on the line above.
            BtnStopFlightRecording.Visible = False
            BtnClearInformation.Visible = True
            ' Stopped timers raise no more Tick events. Their handlers therefore cannot run after
            ' the report is closed below.
            TmrAcars.Stop()
            TmrGetDataFromFs.Stop()
            TmrCheckPause.Stop()
            ' endtime is set before FlightTimeText is called. The text box value it produces is
            ' then copied into the Flighttime element, so the report's time is the value shown at
            ' the crash.
            FsuipcData.endtime = DateTime.Now
            TxtMainFligtTime.Text = FlightTimeText()

            ' This entry closes the log element and the whole report, adding fuel used, the flight
            ' time and the landing rate. Anything appended to FlightLog after it falls outside the
            ' closing xmlreport tag, so the crash must remain the last report entry.
            Dim log = DateTime.Now.ToString("HH:mm") + " You Crashed </log>" + vbNewLine +
                              "<FuelUsed>" + FsuipcData.fuelconsumed + "</FuelUsed>" + vbNewLine +
                              "<Flighttime>" + TxtMainFligtTime.Text + "</Flighttime>" + vbNewLine +
                              "<Landingrate>" & FsuipcData.LandingRate & "</Landingrate>" & vbNewLine &
                              "</xmlreport>"

            ' Unlike other entries, the crash text gets no "*". "</log>" follows it directly, then
            ' FuelUsed, Flighttime, Landingrate and the closing xmlreport tag.
            PublicVariables.FlightLog &= log
            ' The FlightLog string passed here now ends with "</xmlreport>", so the report built
            ' from it includes the closing tags.
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            ' ACARS receives "Crashed !!" with the position read at this point. This happens
            ' before the PIREP request is sent.
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Crashed !!")
            Dim data As Byte() = Encoding.UTF8.GetBytes("")
            ' PirepID is placed in the path, so the request goes to pireps/{PirepID}/file at the
            ' address and with the API key held in PublicVariables. The request body is the byte
            ' array built on the line above.
            Functions.SendRequest(PublicVariables.VaAddress, PublicVariables.VaApiKey, "pireps/" & PublicVariables.PirepID & "/file", data)
        End If
    End Sub
    ''' <summary>
    ''' Reacts to the value in txtsimrate by comparing it with the fixed values the code labels,
    ''' from Slowest to Fastest. CDbl is called again in each ElseIf until one matches. Text that
    ''' CDbl cannot convert raises InvalidCastException, and a number not in the list logs nothing.
    ''' </summary>
    Private Sub txtsimrate_TextChanged(sender As Object, e As EventArgs) Handles txtsimrate.TextChanged

        If CDbl(txtsimrate.Text) = 64 Then
            ' simraterep marks a rate away from normal: every non-normal branch sets it to 1, and
            ' only the Normal branch clears it. For example, 512 logs "2x Speed" and sets 1, and a
            ' later 256 logs "Normal" and sets 0. Another 256 while the flag is 0 matches no
            ' branch, so the return to normal is logged only once.
            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to Slowest " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to Slowest *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to Slowest")

        ElseIf CDbl(txtsimrate.Text) = 128 Then

            ' Half speed sets the flag like the faster rates do. A later return to 256 is
            ' therefore logged as Normal.
            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to Half Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to Half Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to Half Speed")

        ElseIf CDbl(txtsimrate.Text) = 256 And FsuipcData.simraterep = 1 Then
            ' This branch is reached only when the text is 256 and the flag is 1, meaning another
            ' listed rate was logged earlier. Clearing the flag makes any repeated 256 a no-op
            ' until the rate changes again.
            FsuipcData.simraterep = 0
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to Normal " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to Normal *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to Normal")

        ElseIf CDbl(txtsimrate.Text) = 512 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 2x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 2x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 2x Speed")

        ElseIf CDbl(txtsimrate.Text) = 1024 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 4x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 4x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 4x Speed")

        ElseIf CDbl(txtsimrate.Text) = 2048 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 8x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 8x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 8x Speed")


        ElseIf CDbl(txtsimrate.Text) = 4096 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 16x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 16x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 16x Speed")


        ElseIf CDbl(txtsimrate.Text) = 8192 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 32x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 32x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 32x Speed")


        ElseIf CDbl(txtsimrate.Text) = 16384 Then

            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to 64x Speed " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to 64x Speed *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to 64x Speed")


        ElseIf CDbl(txtsimrate.Text) = -32768 Then
            ' This branch matches the negative value exactly as written. Like every non-normal
            ' branch, it sets simraterep to 1, so a later 256 is logged as Normal.
            FsuipcData.simraterep = 1
            Dim simstart = DateTime.Now.ToString("HH:mm") + " Simrate set to Fastest " + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), simstart, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim sim = DateTime.Now.ToString("HH:mm") + " Simrate set to Fastest *"
            PublicVariables.FlightLog &= sim
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Simrate set to Fastest ")

        End If
    End Sub
    ''' <summary>
    ''' Checked logs an engine start and sets Engine1Started to 1. Unchecked logs a stop and sets it
    ''' to 0. Indeterminate does neither. Only this engine handler also checks the beacon box.
    ''' </summary>
    Private Sub Engine1_CheckedChanged(sender As Object, e As EventArgs) Handles Engine1.CheckedChanged

        If Engine1.CheckState = CheckState.Checked Then
            Dim eng1start = DateTime.Now.ToString("HH:mm") + " Engine 1 Started" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng1start, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= DateTime.Now.ToString("HH:mm") + " Engine 1 Started*"
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 1 Started")
            ' Engine1Started tracks the box as 1 after a logged start and 0 after a logged stop,
            ' so the engine state can be read from FsuipcData.
            FsuipcData.Engine1Started = 1
            ' The beacon check runs only when the engine starts. If ChkBeacon is unchecked at that
            ' moment, a second entry records that the beacon was off. Turning the beacon off later
            ' while the engine runs does not trigger this handler.
            If ChkBeacon.CheckState = CheckState.Unchecked Then
                Dim beacon = DateTime.Now.ToString("HH:mm") + " Beacon lights are off and engine is started" + vbCrLf
                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), beacon, True)
                ' The warning follows the start entry in FlightLog and in the file, so the report
                ' lists the start first and the beacon warning right after it.
                PublicVariables.FlightLog &= DateTime.Now.ToString("HH:mm") + " Beacon lights are off and engine is started*"
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()
                Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Beacon lights are off and engine is started")

            End If
        ElseIf Engine1.CheckState = CheckState.Unchecked Then
            Dim eng1stop = DateTime.Now.ToString("HH:mm") + " Engine 1 Stopped" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng1stop, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= DateTime.Now.ToString("HH:mm") + " Engine 1 Stopped*"
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 1 Stopped")
            FsuipcData.Engine1Started = 0
        End If

    End Sub
    ''' <summary>
    ''' Engines 2, 3 and 4 follow the engine 1 pattern without the beacon check. Each keeps its own
    ''' EngineNStarted flag in FsuipcData. Here the flag is set before the ACARS message on start
    ''' and cleared after it on stop.
    ''' </summary>
    Private Sub Engine2_CheckedChanged(sender As Object, e As EventArgs) Handles Engine2.CheckedChanged
        If Engine2.CheckState = CheckState.Checked Then
            Dim eng2start = DateTime.Now.ToString("HH:mm") + " Engine 2 Started" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng2start, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng2 = DateTime.Now.ToString("HH:mm") + " Engine 2 Started*"
            PublicVariables.FlightLog &= eng2
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            FsuipcData.Engine2Started = 1
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 2 Started")

        ElseIf Engine2.CheckState = CheckState.Unchecked Then
            Dim eng2stop = DateTime.Now.ToString("HH:mm") + " Engine 2 Stopped" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng2stop, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng2 = DateTime.Now.ToString("HH:mm") + " Engine 2 Stopped*"
            PublicVariables.FlightLog &= eng2
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 2 Stopped")
            FsuipcData.Engine2Started = 0
        End If

    End Sub
    ''' <summary>
    ''' Engine 3 writes its own start and stop entries. It sets Engine3Started to 1 or 0 after the
    ''' ACARS message in both branches.
    ''' </summary>
    Private Sub Engine3_CheckedChanged(sender As Object, e As EventArgs) Handles Engine3.CheckedChanged
        If Engine3.CheckState = CheckState.Checked Then
            Dim eng3start = DateTime.Now.ToString("HH:mm") + " Engine 3 Started" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng3start, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng3 = DateTime.Now.ToString("HH:mm") + " Engine 3 Started*"
            PublicVariables.FlightLog &= eng3
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 3 Started")
            FsuipcData.Engine3Started = 1
        ElseIf Engine3.CheckState = CheckState.Unchecked Then
            Dim eng3stop = DateTime.Now.ToString("HH:mm") + " Engine 3 Stopped" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng3stop, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng3 = DateTime.Now.ToString("HH:mm") + " Engine 3 Stopped*"
            PublicVariables.FlightLog &= eng3
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 3 Stopped")

            FsuipcData.Engine3Started = 0
        End If

    End Sub
    ''' <summary>
    ''' Engine 4 follows the engine 3 handler. Engine4Started is set to 1 or 0 only after the file,
    ''' report and ACARS updates are done.
    ''' </summary>
    Private Sub Engine4_CheckedChanged(sender As Object, e As EventArgs) Handles Engine4.CheckedChanged
        If Engine4.CheckState = CheckState.Checked Then
            Dim eng4start = DateTime.Now.ToString("HH:mm") + " Engine 4 Started" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng4start, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng4 = DateTime.Now.ToString("HH:mm") + " Engine 4 Started*"
            PublicVariables.FlightLog &= eng4
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 4 Started")
            FsuipcData.Engine4Started = 1
        ElseIf Engine4.CheckState = CheckState.Unchecked Then
            Dim eng4stop = DateTime.Now.ToString("HH:mm") + " Engine 4 Stopped" + vbCrLf
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), eng4stop, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            Dim eng4 = DateTime.Now.ToString("HH:mm") + " Engine 4 Stopped*"

            PublicVariables.FlightLog &= eng4
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            Acars.AcarsEventUpdateSub(FsuipcData.getlatitude, FsuipcData.getlongitude, "Engine 4 Stopped")
            FsuipcData.Engine4Started = 0
        End If
    End Sub
End Class
