Namespace Global.smcLookups

    ''' <summary>
    ''' The one dialog window behind every lookup, picker and editor of smcLookups, smcWorkOrders
    ''' and smcDocs: a body control over a bottom bar holding btnOK and btnCancel (and any extra
    ''' buttons). A grid body is named grdList. The caller builds it, fills it and calls ShowDialog,
    ''' whose result (OK = 1, Cancel = 2) is what every Show* returns.
    ''' </summary>
    Friend Class smcDialog
        Inherits System.Windows.Forms.Form

        Friend grdList As DataGridView
        Friend WithEvents btnOK As Button
        Friend WithEvents btnCancel As Button
        Private pnlButtons As FlowLayoutPanel

        ''' <summary>
        ''' Raised when btnOK is pressed; setting Cancel keeps the dialog open.
        ''' </summary>
        Friend Event Accepting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Friend Sub New(ByVal formName As String, ByVal title As String, ByVal body As Control)
            Me.Name = formName
            Me.Text = title
            Me.StartPosition = FormStartPosition.CenterParent
            Me.Size = New Size(640, 460)
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False

            pnlButtons = New FlowLayoutPanel
            pnlButtons.Dock = DockStyle.Bottom
            pnlButtons.FlowDirection = FlowDirection.RightToLeft
            pnlButtons.Height = 36
            btnCancel = New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
            btnOK = New Button With {.Name = "btnOK", .Text = "OK"}
            pnlButtons.Controls.Add(btnCancel)
            pnlButtons.Controls.Add(btnOK)

            body.Dock = DockStyle.Fill
            Me.Controls.Add(body)
            Me.Controls.Add(pnlButtons)
            Me.AcceptButton = btnOK
            Me.CancelButton = btnCancel
        End Sub

        ''' <summary>
        ''' A read-only, whole-row grid named grdList over the given table; a double click on a row
        ''' presses OK.
        ''' </summary>
        Friend Shared Function NewGrid(ByVal dt As DataTable, ByVal ParamArray hiddenColumns() As String) As DataGridView
            Dim grd As New DataGridView
            grd.Name = "grdList"
            grd.ReadOnly = True
            grd.AllowUserToAddRows = False
            grd.AllowUserToDeleteRows = False
            grd.MultiSelect = False
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grd.RowHeadersVisible = False
            grd.DataSource = dt
            AddHandler grd.DataBindingComplete, Sub(s, e)
                                                    For Each c As String In hiddenColumns
                                                        If grd.Columns.Contains(c) Then grd.Columns(c).Visible = False
                                                    Next
                                                    grd.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                                                End Sub
            Return grd
        End Function

        ''' <summary>
        ''' Builds the dialog around a grid; the grid is also kept in grdList.
        ''' </summary>
        Friend Shared Function ForGrid(ByVal formName As String, ByVal title As String, ByVal grd As DataGridView, Optional ByVal body As Control = Nothing) As smcDialog
            Dim dlg As New smcDialog(formName, title, If(body, grd))
            dlg.grdList = grd
            AddHandler grd.CellDoubleClick, Sub(s, e)
                                                If e.RowIndex >= 0 Then dlg.btnOK.PerformClick()
                                            End Sub
            Return dlg
        End Function

        ''' <summary>
        ''' Adds a button to the bottom bar, left of OK.
        ''' </summary>
        Friend Function AddButton(ByVal btnName As String, ByVal caption As String) As Button
            Dim btn As New Button With {.Name = btnName, .Text = caption, .AutoSize = True}
            pnlButtons.Controls.Add(btn)
            Return btn
        End Function

        ''' <summary>
        ''' The row of the grid's selected (or current) line, or Nothing.
        ''' </summary>
        Friend Function SelectedRow() As DataRow
            If grdList Is Nothing Then Return Nothing
            Dim gr As DataGridViewRow = Nothing
            If grdList.SelectedRows.Count > 0 Then
                gr = grdList.SelectedRows(0)
            ElseIf grdList.CurrentRow IsNot Nothing Then
                gr = grdList.CurrentRow
            End If
            If gr Is Nothing OrElse gr.DataBoundItem Is Nothing Then Return Nothing
            Return DirectCast(gr.DataBoundItem, DataRowView).Row
        End Function

        ''' <summary>
        ''' Selects the grid line whose column holds the value; returns False when there is none.
        ''' </summary>
        Friend Function SelectRow(ByVal column As String, ByVal value As Object) As Boolean
            For Each gr As DataGridViewRow In grdList.Rows
                Dim rv As DataRowView = TryCast(gr.DataBoundItem, DataRowView)
                If rv IsNot Nothing AndAlso rv.Row(column).Equals(value) Then
                    For Each c As DataGridViewColumn In grdList.Columns
                        If c.Visible Then grdList.CurrentCell = gr.Cells(c.Index) : Exit For
                    Next
                    gr.Selected = True
                    Return True
                End If
            Next
            Return False
        End Function

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            ' A grid dialog closes with OK only when a line is chosen.
            If grdList IsNot Nothing AndAlso SelectedRow() Is Nothing Then Exit Sub
            Dim args As New System.ComponentModel.CancelEventArgs
            RaiseEvent Accepting(Me, args)
            If args.Cancel Then Exit Sub
            Me.DialogResult = DialogResult.OK
        End Sub

        ''' <summary>
        ''' Shows the dialog modally and returns 1 for OK, 2 for Cancel or a closed window.
        ''' </summary>
        Friend Function Run() As Integer
            Dim result As DialogResult = Me.ShowDialog()
            If result <> DialogResult.OK Then result = DialogResult.Cancel
            Return CInt(result)
        End Function

        ''' <summary>
        ''' Rows of a query; values are bound to the ? placeholders in order.
        ''' </summary>
        Friend Shared Function GetTable(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using conn As New OleDb.OleDbConnection(strConn)
                Dim cmd As New OleDb.OleDbCommand(strSql, conn)
                AddValues(cmd, values)
                Dim da As New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Runs one INSERT/UPDATE/DELETE; values are bound to the ? placeholders in order.
        ''' </summary>
        Friend Shared Function Execute(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object) As Integer
            Using conn As New OleDb.OleDbConnection(strConn)
                conn.Open()
                Dim cmd As New OleDb.OleDbCommand(strSql, conn)
                AddValues(cmd, values)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Shared Sub AddValues(ByVal cmd As OleDb.OleDbCommand, ByVal values() As Object)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & (i + 1).ToString, values(i))
            Next
        End Sub

        ''' <summary>
        ''' A column's text; "" when the column is missing or null.
        ''' </summary>
        Friend Shared Function Col(ByVal row As DataRow, ByVal column As String) As String
            If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return ""
            Return CStr(row(column))
        End Function

        ''' <summary>
        ''' Puts stored instruction or comment text into a RichTextBox: RTF as RTF, anything else as
        ''' plain text.
        ''' </summary>
        Friend Shared Sub SetRichText(ByVal rtf As RichTextBox, ByVal text As String)
            If text Is Nothing Then text = ""
            If text.TrimStart().StartsWith("{\rtf") Then
                Try
                    rtf.Rtf = text
                    Exit Sub
                Catch ex As ArgumentException
                End Try
            End If
            rtf.Text = text
        End Sub

    End Class

End Namespace
