Public Class FrmManageVa

    Private Sub FrmManageVa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridAllVas.DataSource = DBFunctions.ViewVas()
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        FrmAddVa.Show()
        FromPage = "ManageVA"
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs)
        DataGridAllVas.DataSource = DBFunctions.ViewVas()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' Deletes whichever airline the last cell click selected.
        UiFunctions.DeleteVa(VaName)
    End Sub

    ''' <summary>
    ''' Copies columns 0, 1 and 2 of the clicked row into VaName, VaAddress and VaApiKey, which Delete
    ''' and Edit read, so the grid's column order must stay as ViewVas returns it.
    ''' </summary>
    Private Sub DataGridAllVas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridAllVas.CellClick
        If DataGridAllVas.CurrentCell Is Nothing Then Exit Sub
        Dim rowIndex As Integer = DataGridAllVas.CurrentCell.RowIndex
        VaName = DataGridAllVas.Rows(rowIndex).Cells(0).Value.ToString
        VaAddress = DataGridAllVas.Rows(rowIndex).Cells(1).Value.ToString
        VaApiKey = DataGridAllVas.Rows(rowIndex).Cells(2).Value.ToString
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        FromPage = "EditVA"
        FrmAddVa.Show()

    End Sub
End Class
