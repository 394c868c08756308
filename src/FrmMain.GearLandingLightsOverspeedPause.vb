' Turns checkbox changes for landing gear, landing lights, the FL100 light rules, overspeed and
' sim pause into flight-log entries, using speed, altitude, position and tookof from FsuipcData
' and the state of chkonground. Every branch that logs follows one pipeline. It builds a line
' stamped with local 24-hour HH:mm and appends it to the log file named from the departure and
' arrival ICAO codes. It then calls UiFunctions.readLog and scrolls TxtMainFlightLog to its end.
' Finally it appends the same text with a "*" terminator to the shared PublicVariables.FlightLog,
' stores that whole string in the XML report under "log", and sends it as an ACARS event with the
' current latitude and longitude. In each branch the file is written before readLog, and FlightLog
' is extended before FillXmlReport reads it.
Option Compare Text

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "MainData"
    ''' <summary>
    ''' Logs gear down only when airspeed is above zero and FsuipcData.tookof is True. Logs gear up
    ''' whenever airspeed is above zero. Zero or negative airspeed writes nothing in either state. A
    ''' checked box with positive airspeed before tookof is set falls into the Else, where both
    ''' inner tests need Unchecked, so it is dropped without an entry. Because And does not
    ''' short-circuit, getAirspeed runs for both operands of every test.
    ''' </summary>
    Private Sub chkgear_CheckStateChanged(sender As Object, e As EventArgs) Handles chkgear.CheckStateChanged
        If chkgear.CheckState = CheckState.Checked And FsuipcData.getAirspeed() <= 0 Then
            'do nothing, this can be called when the flight starts and when the flight pauses
        ElseIf chkgear.CheckState = CheckState.Checked And FsuipcData.getAirspeed() > 0 And FsuipcData.tookof = True Then 'And that tookof is checked
            ' Set here and again at the end of the branch. WinForms raises CheckedChanged only
            ' when the value actually changes, so the second assignment only matters if something
            ' in between cleared the box.
            ChkFlightDataLDGGearDown.Checked = True
            ' With airspeed 140 and altitude 1500 at 14:05 this builds "14:05 Landing Gear Down @
            ' 140 Knots and 1500 Feet" plus a newline, with two spaces after @. The getters and
            ' DateTime.Now are called afresh for the file, FlightLog and ACARS texts rather than
            ' read once.
            Dim gearDowndata = (DateTime.Now.ToString("HH:mm") + " Landing Gear Down @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet" & vbNewLine)
            ' Append mode, so earlier entries stay in place. WriteAllText creates the file if it
            ' is missing, and the path is recomputed from IcaoDep and IcaoArr on every call.
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), gearDowndata, True)
            UiFunctions.readLog()
            ' Putting the caret at the end before ScrollToCaret keeps the newest entry in view,
            ' and Refresh repaints the box while still inside this handler.
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            ' FlightLog holds every entry in one string, separated by "*" rather than line breaks.
            ' FillXmlReport receives the whole accumulated string each time, not just this entry.
            PublicVariables.FlightLog = PublicVariables.FlightLog & (DateTime.Now.ToString("HH:mm") + " Landing Gear Down @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            ' The ACARS text carries no timestamp and no "*" separator.
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing Gear Down @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet")
            ChkFlightDataLDGGearDown.Checked = True
        Else
            If chkgear.CheckState = CheckState.Unchecked And FsuipcData.getAirspeed() <= 0 Then
                'Don't do anything as this is when you start the flight
            ElseIf chkgear.CheckState = CheckState.Unchecked And FsuipcData.getAirspeed() >= 0 Then
                ' Reached only with airspeed above zero, because the <=0 case was caught just
                ' before, so this >=0 test acts as >0. The gear-down indicator is cleared before
                ' the entry is written.
                ChkFlightDataLDGGearDown.Checked = False
                ' Reuses the name gearDowndata but builds the "Landing Gear Up" text.
                Dim gearDowndata = (DateTime.Now.ToString("HH:mm") + " Landing Gear Up @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet" & vbNewLine)
                My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), gearDowndata, True)
                UiFunctions.readLog()
                TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
                TxtMainFlightLog.ScrollToCaret()
                TxtMainFlightLog.Refresh()
                PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Landing Gear Up @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet" & "*")
                UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
                AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing Gear Up @  " & FsuipcData.getAirspeed() & " " & "Knots" & " " & "and" & " " & FsuipcData.getaltitude() & " " & "Feet")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks one of four cases from the light state, the altitude getter and chkonground, and an
    ''' Indeterminate state matches none. For example, a switch-on at 10200 gives a plain ON entry
    ''' because the test is &lt;=10500. A switch-off at 9800 in the air gives a plain OFF entry. So
    ''' between 9500 and 10500 neither warning fires.
    ''' </summary>
    Private Sub chklandinglights_CheckStateChanged(sender As Object, e As EventArgs) Handles chklandinglights.CheckStateChanged
        ' A switch-on above 10500 ft and a switch-off in the air below 9500 ft get the FL100
        ' warning instead of the plain ON or OFF entry.
        If chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude() <= 10500 Then
            ' The getaltitude value is printed followed by the literal label AGL.
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Landing Lights ON at " & FsuipcData.getaltitude() & " " & "AGL" & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Landing Lights ON at " & FsuipcData.getaltitude() & " " & "AGL" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing Lights switched ON at " & FsuipcData.getaltitude() & " " & "AGL")
        ElseIf chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude() > 10500 Then
            ' Both warning branches also check a radio button, radiolandinglightonabove here and
            ' radiolandinglaightoffbe below, so the form marks the case as well as logging it.
            radiolandinglightonabove.Checked = True
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch off the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch off the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing Lights ON above FL100 ")
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And (FsuipcData.getaltitude() >= 9500 Or chkonground.CheckState = CheckState.Checked) Then
            Dim LandingLightsOffData = (DateTime.Now.ToString("HH:mm") + " Landing Lights OFF at " & FsuipcData.getaltitude() & " " & "AGL" & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOffData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Landing Lights OFF at " & FsuipcData.getaltitude() & " " & "AGL" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing Lights switched OFF at " & FsuipcData.getaltitude() & " " & "AGL")
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And FsuipcData.getaltitude() < 9500 And chkonground.CheckState = CheckState.Unchecked Then
            ' Reached only when airborne below 9500, the exact complement of the previous branch's
            ' altitude-or-ground test.
            radiolandinglaightoffbe.Checked = True
            Dim LandingLightsOffData = (DateTime.Now.ToString("HH:mm") + " Below Fl100 you need to turn on the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOffData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Below Fl100 you need to turn on the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing light OFF Below Fl100 ")
        End If
    End Sub

    ''' <summary>
    ''' Runs when chklandinglightonafl100 changes but decides from chklandinglights and altitude,
    ''' using 10100 rather than the 10500 used above. With the lights on, nothing is logged up to
    ''' 10100 and the above-FL100 warning is logged over it. With the lights off, nothing is logged
    ''' at or below zero, the below-FL100 warning is logged above zero and under 9500 in the air,
    ''' and nothing is logged from 9500 up. So lights on at 10300 warn here, while the same
    ''' switch-on in chklandinglights_CheckStateChanged gives a plain ON entry.
    ''' </summary>
    Private Sub chklandinglightonafl100_CheckStateChanged(sender As Object, e As EventArgs) Handles chklandinglightonafl100.CheckStateChanged
        If chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude < 9500 Then
            ' do nothing
        ElseIf chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude > 10100 Then
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch of the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch of the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing light ON Above FL100 ")
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And FsuipcData.getaltitude() <= 0 Then
            'Do Nothing _____Ground
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And FsuipcData.getaltitude() < 9500 And chkonground.CheckState = CheckState.Unchecked Then
            ' Because the <=0 branch is tested first and this one also needs chkonground
            ' unchecked, a positive altitude with chkonground checked logs nothing.
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Below FL100 you need to turn on the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Below FL100 you need to turn on the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing light OFF Below FL100 ")
        End If
    End Sub

    ''' <summary>
    ''' Same tests and entries as chklandinglightonafl100_CheckStateChanged, triggered instead by
    ''' chklandinglightoffbellowfl100. A change to one body needs the same change in the other to
    ''' keep their log text in step.
    ''' </summary>
    Private Sub chklandinglightoffbellowfl100_CheckStateChanged(sender As Object, e As EventArgs) Handles chklandinglightoffbellowfl100.CheckStateChanged
        If chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude < 9500 Then
            ' do nothing
        ElseIf chklandinglights.CheckState = CheckState.Checked And FsuipcData.getaltitude > 10100 Then
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch of the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Above FL100 you need to switch of the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing light ON Above FL100 ")
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And FsuipcData.getaltitude() <= 0 Then
            'Do Nothing _____Ground
        ElseIf chklandinglights.CheckState = CheckState.Unchecked And FsuipcData.getaltitude() < 9500 And chkonground.CheckState = CheckState.Unchecked Then
            Dim LandingLightsOnData = (DateTime.Now.ToString("HH:mm") + " Below FL100 you need to turn on the landing lights " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), LandingLightsOnData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Below FL100 you need to turn on the landing lights " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Landing light OFF Below FL100 ")
        End If
    End Sub

    ''' <summary>
    ''' Logs Overspeed each time the box becomes Checked. Clearing it logs recovery only while
    ''' ChkFlightDataCrash is Unchecked, so with a crash recorded the end of the overspeed gets no
    ''' entry. An Indeterminate state logs nothing.
    ''' </summary>
    Private Sub ChkFlightDataOverSpeed_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkFlightDataOverSpeed.CheckStateChanged
        If ChkFlightDataOverSpeed.CheckState = CheckState.Checked Then
            ' The box is already checked in this branch, so this and the later assignment leave
            ' Checked unchanged and raise no further event.
            ChkFlightDataOverSpeed.Checked = True
            Dim overspeedData = (DateTime.Now.ToString("HH:mm") + " Overspeed " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), overspeedData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Overspeed " & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            ChkFlightDataOverSpeed.Checked = True
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Overspeed")
        ElseIf ChkFlightDataOverSpeed.CheckState = CheckState.Unchecked And ChkFlightDataCrash.CheckState = CheckState.Unchecked Then
            Dim RecoverOverspeedData = (DateTime.Now.ToString("HH:mm") + " Recovered from Overspeed " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), RecoverOverspeedData, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Recovered from Overspeed" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Recovered from Overspeed")
        End If
    End Sub

    ''' <summary>
    ''' Every change of the pause box is logged as Paused or Unpaused, with no speed, altitude or
    ''' ground test, so repeated toggles each add an entry. An Indeterminate state writes nothing.
    ''' </summary>
    Private Sub ChkFlightDataFsPaused_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkFlightDataFsPaused.CheckStateChanged
        If ChkFlightDataFsPaused.CheckState = CheckState.Checked Then
            ChkFlightDataFsPaused.Checked = True
            Dim Pausedata = (DateTime.Now.ToString("HH:mm") + " Paused " & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), Pausedata, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Paused" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Paused")
        ElseIf ChkFlightDataFsPaused.CheckState = CheckState.Unchecked Then
            ' The ACARS text is the bare word, while the file line and the FlightLog entry carry
            ' the HH:mm stamp.
            Dim Unpausedata = (DateTime.Now.ToString("HH:mm") + " Unpaused" & vbNewLine)
            My.Computer.FileSystem.WriteAllText(UiFunctions.logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), Unpausedata, True)
            UiFunctions.readLog()
            TxtMainFlightLog.SelectionStart = TxtMainFlightLog.TextLength
            TxtMainFlightLog.ScrollToCaret()
            TxtMainFlightLog.Refresh()
            PublicVariables.FlightLog &= (DateTime.Now.ToString("HH:mm") + " Unpaused" & "*")
            UiFunctions.FillXmlReport("log", PublicVariables.FlightLog)
            AcarsEventUpdateSub(FsuipcData.getlatitude(), FsuipcData.getlongitude(), "Unpaused")
        End If
    End Sub
#End Region
End Class
