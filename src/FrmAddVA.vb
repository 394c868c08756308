' Saves a VA from the three text boxes, with behaviour chosen by PublicVariables.FromPage, which
' the caller sets before opening the form and which is cleared on close. On load, "EditVA" fills
' the fields from the stored VA values, and any other value leaves them blank. After every save
' the main menu's VA drop-down is rebuilt and the form closes.
Option Compare Text

Public Class FrmAddVa
    Private Sub BtnAddVaSave_Click(sender As Object, e As EventArgs) Handles BtnAddVaSave.Click
        ' Option Compare Text makes these FromPage checks case-insensitive.
        If PublicVariables.FromPage = "ManageVA" Then
            UiFunctions.AddVA(TxtAddVaName.Text, TxtAddVaWebsite.Text, TxtAddVaApiKey.Text)
            ' Only the ManageVA path refreshes that grid's data source.
            FrmManageVa.DataGridAllVas.DataSource = DBFunctions.ViewVas

        ElseIf PublicVariables.FromPage = "EditVA" Then
            ' Edit removes the entry by its original name from PublicVariables.VaName, then adds
            ' the form values as a new entry.
            UiFunctions.DeleteVa(PublicVariables.VaName)
            UiFunctions.AddVA(TxtAddVaName.Text, TxtAddVaWebsite.Text, TxtAddVaApiKey.Text)

        Else
            UiFunctions.AddVA(TxtAddVaName.Text, TxtAddVaWebsite.Text, TxtAddVaApiKey.Text)
        End If
        UiFunctions.CreateVaDropDown(FrmMain.SelectVAToolStripMenuItem)
        MsgBox("VA Saved")
        Me.Close()
    End Sub

    Private Sub FrmAddVa_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the mode here keeps the next opening from reusing it.
        PublicVariables.FromPage = ""
    End Sub

    Private Sub FrmAddVa_Load(sender As Object, e As EventArgs) Handles Me.Load
        If PublicVariables.FromPage = "EditVA" Then
            TxtAddVaName.Text = PublicVariables.VaName
            TxtAddVaWebsite.Text = PublicVariables.VaAddress
            TxtAddVaApiKey.Text = PublicVariables.VaApiKey
        Else
            TxtAddVaName.Text = ""
            TxtAddVaWebsite.Text = ""
            TxtAddVaApiKey.Text = ""
        End If

    End Sub
End Class
