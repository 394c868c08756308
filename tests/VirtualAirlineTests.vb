''' <summary>
''' Drives the real forms through menus and buttons, then checks that the airline XML file and the
''' Select VA menu list the same names in the same order after adds, an edit, a delete and a
''' main-form restart. AddThroughMenu fills the add form and saves it while AnswerMessageBoxes
''' closes the confirmation. MenuNames and FileNames read the two lists being compared. Both tests
''' begin with FreshDataFolder, so airlines from one test don't carry into the other.
''' </summary>
Public Class VirtualAirlineTests
    Private Shared Sub AddThroughMenu(name As String, website As String, key As String)
        Forms.FrmMain.AddVirtualAirlineToolStripMenuItem.PerformClick()
        Dim add = Forms.FrmAddVa
        Assert.True(add.Visible)
        Assert.Equal("", add.TxtAddVaName.Text)
        add.TxtAddVaName.Text = name
        add.TxtAddVaWebsite.Text = website
        add.TxtAddVaApiKey.Text = key
        ' Saving must show exactly one box, "VA Saved"; closing it lets the click return.
        Assert.Equal({"VA Saved"}, AnswerMessageBoxes(Sub() add.BtnAddVaSave.PerformClick()))
    End Sub

    Private Shared Function MenuNames() As String()
        Return Forms.FrmMain.SelectVAToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Function FileNames() As String()
        ' Names come back in document order, so the assertions also check where each entry lands
        ' in the file.
        Return XDocument.Load(UiFunctions.path & "AirlineData\AirlineData.xml").Descendants("VaName").Select(Function(n) n.Value).ToArray()
    End Function

    <Fact>
    Public Sub AddEditAndDeleteKeepTheFileTheListAndTheMenuInStep()
        FreshDataFolder()
        Forms.FrmMain.Show()
        ' A click on a column header of the empty list (row -1, which Mono's grid never raises) selects nothing.
        Forms.FrmMain.ManageVAsToolStripMenuItem.PerformClick()
        Dim empty = Forms.FrmManageVa
        ' The handler is private, so reflection calls it with the grid as sender; the test fails
        ' if it throws on the empty grid.
        empty.GetType().GetMethod("DataGridAllVas_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(empty, {empty.DataGridAllVas, New DataGridViewCellEventArgs(0, -1)})
        empty.Close()
        AddThroughMenu("Alpha Air", "http://localhost:1", "key-a")
        AddThroughMenu("Beta Air", "http://localhost:2", "key-b")
        Assert.Equal({"Alpha Air", "Beta Air"}, FileNames())
        Assert.Equal({"Alpha Air", "Beta Air"}, MenuNames())

        ' A restart builds the menu from the file again.
        Forms.FrmMain.Close()
        Forms.FrmMain.Show()
        Assert.Equal({"Alpha Air", "Beta Air"}, MenuNames())

        Forms.FrmMain.ManageVAsToolStripMenuItem.PerformClick()
        Dim manage = Forms.FrmManageVa
        Assert.True(manage.Visible)
        Assert.Equal(2, manage.DataGridAllVas.Rows.Count)

        ' Setting CurrentCell before raising the click gives Edit a chosen row, as a real click
        ' would.
        manage.DataGridAllVas.CurrentCell = manage.DataGridAllVas.Rows(0).Cells(0)
        Raise(manage.DataGridAllVas, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        manage.BtnEdit.PerformClick()
        Dim edit = Forms.FrmAddVa
        Assert.Equal("http://localhost:1", edit.TxtAddVaWebsite.Text)
        edit.TxtAddVaName.Text = "Gamma Air"
        AnswerMessageBoxes(Sub() edit.BtnAddVaSave.PerformClick())
        ' Renaming Alpha Air keeps two entries, but Gamma Air now follows Beta Air in both the
        ' file and the menu.
        Assert.Equal({"Beta Air", "Gamma Air"}, FileNames())
        Assert.Equal({"Beta Air", "Gamma Air"}, MenuNames())

        ' Row 0 is now Beta Air, so deleting it leaves only Gamma Air.
        manage.DataGridAllVas.CurrentCell = manage.DataGridAllVas.Rows(0).Cells(0)
        Raise(manage.DataGridAllVas, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        manage.BtnDelete.PerformClick()
        Assert.Equal({"Gamma Air"}, FileNames())
        Assert.Equal({"Gamma Air"}, MenuNames())
        Assert.Equal(1, manage.DataGridAllVas.Rows.Count)

        ' Adding from the manage form also refreshes its grid, from one row to two.
        manage.BtnAdd.PerformClick()
        Dim add = Forms.FrmAddVa
        add.TxtAddVaName.Text = "Delta Air"
        add.TxtAddVaWebsite.Text = "http://localhost:4"
        add.TxtAddVaApiKey.Text = "key-d"
        AnswerMessageBoxes(Sub() add.BtnAddVaSave.PerformClick())
        Assert.Equal({"Gamma Air", "Delta Air"}, FileNames())
        Assert.Equal(2, manage.DataGridAllVas.Rows.Count)
        manage.Close()
    End Sub

    <Fact>
    Public Sub ViewVasWithoutTheDataFileGivesFalse()
        FreshDataFolder()
        ' Only the XML file goes, so ViewVas meets a prepared folder whose data file is missing.
        File.Delete(UiFunctions.path & "AirlineData\AirlineData.xml")
        Assert.Equal(False, DBFunctions.ViewVas())
    End Sub
End Class
