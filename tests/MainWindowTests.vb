Imports FSUIPC

''' <summary>
''' Checks the visible shape of the main window and the About form, and the FsuipcData getters on
''' raw offsets built by inverting each getter's formula.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowOpensWithItsMenusAndTabsAndAboutOpensTheAboutForm()
        FreshDataFolder()
        Dim main = Forms.FrmMain
        main.Show()
        ' DoEvents lets the messages queued by Show run before the menus are read.
        Application.DoEvents()
        ' Only Available items are counted, so items hidden at startup are left out of the
        ' expected list.
        Assert.Equal({"Virtual Airline", "About", "Connect to FS"},
                     main.MainMenu.Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Text).ToArray())
        Assert.Equal({"Pilot Bids", "Flight Briefing", "Live Flight"},
                     main.NaviGationTabs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())

        main.AboutToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim about = Forms.AboutBox
        Assert.True(about.Visible)
        Assert.Equal("ZenroRio", about.LblTitle.Text)
        about.BtnOK.PerformClick()
        Application.DoEvents()
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub GettersConvertRawOffsetsFromTheSimulator()
        ' 51.5 N, 0.25 W, 1000 m, heading 90, 250 kt indicated, 100 m/s ground speed, 5 m/s climb.
        Simulate("0560=" & CLng(51.5 * 10001750.0 * 65536.0 * 65536.0 / 90),
                 "0568=" & CLng(-0.25 * 65536.0 * 65536.0 * 65536.0 * 65536.0 / 360),
                 "0570=" & CLng(1000 * 65536.0 * 65536.0),
                 "0580=" & CLng(90 * 65536.0 * 65536.0 / 360),
                 "02BC=" & 250 * 128, "02B4=" & 100 * 65536, "02C8=" & 5 * 256,
                 "3D00=Test Aircraft")
        ' The simulator lines above must exist before Open, or it throws.
        FSUIPCConnection.Open()
        ' The flag is set by hand because the menu command is not used here.
        FsuipcData.fsconectionstatus = True
        ' Process sets the Value of every Offset created so far, including FsuipcData's module
        ' fields.
        FSUIPCConnection.Process()
        ' The third argument is the number of decimal places compared.
        Assert.Equal(51.5, FsuipcData.getlatitude(), 6)
        Assert.Equal(-0.25, FsuipcData.getlongitude(), 6)
        ' 1000 m gives 1000 * 3.28084 = 3280.84, which rounds to 3281.
        Assert.Equal(3281, FsuipcData.getaltitude())
        Assert.Equal(90, FsuipcData.getheading())
        Assert.Equal(250, FsuipcData.getAirspeed())
        ' Raw 100 * 65536 is 100 m/s, and 100 * 3600 / 1852 = 194.4 rounds to 194 knots.
        Assert.Equal(194, FsuipcData.getGroundSpeed())
        ' 5 m/s gives 5 * 60 * 3.28084 = 984.25, which rounds to 984 feet per minute.
        Assert.Equal(984, FsuipcData.getverticalspeed())
        Assert.Equal("Test Aircraft", FsuipcData.getairplaneused())
        ' After Close, Process throws until Open is called again.
        FSUIPCConnection.Close()
    End Sub
End Class
