''' <summary>
''' The mechanics and employees of the main database (Employees), listed in a grid.
''' </summary>
Public Class ucEmployees

    Private Sub ucEmployees_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub

    Private Sub RefreshData()
        Dim dt As New DataTable("Employees")
        Try
            Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM Employees ORDER BY Name", WOData.MainConnect)
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mechanics and Employees", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        bsEmployees.DataSource = dt
        ' Set again so the grid lays out its columns from the new table.
        GridControl1.DataSource = bsEmployees
    End Sub

End Class
