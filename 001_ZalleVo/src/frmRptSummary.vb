Imports System.Globalization

''' <summary>
''' Report and filter criteria. On OK, FullSql holds the SELECT over WorkOrders for a report (sorted
''' the way GroupBy groups it), FilterSql the same criteria as a BindingSource filter, and GroupBy
''' the chosen grouping. The form is hidden, not closed, so the caller can read them.
''' </summary>
Public Class frmRptSummary
    Public FullSql As String = ""
    Public FilterSql As String = ""
    Public GroupBy As String = ""

    ''' <summary>
    ''' The title picks the starting grouping and date: equipment reports group by asset, location
    ''' reports by location, cost and completion reports go by completion dates, projected costs by
    ''' the start dates of open orders. ShowPrintOptions shows the instructions and delays choices of
    ''' the main summary.
    ''' </summary>
    Public Sub LoadandConnect(ByVal DialogTitle As String, ByVal ShowPrintOptions As Boolean)
        Me.Text = DialogTitle
        ckInstructions.Visible = ShowPrintOptions
        ckDelays.Visible = ShowPrintOptions

        cboStatus.SelectedIndex = If(InStr(DialogTitle, "Projected") > 0, 1, 0)
        If InStr(DialogTitle, "Equipment") > 0 Then
            cboOrderBy.EditValue = "Equipment"
        ElseIf InStr(DialogTitle, "Locations") > 0 Then
            cboOrderBy.EditValue = "Locations"
        Else
            cboOrderBy.EditValue = "Months"
        End If
        If (InStr(DialogTitle, "Costs") > 0 And InStr(DialogTitle, "Projected") = 0) Or InStr(DialogTitle, "Completion") > 0 Then
            cboDateTypes.EditValue = "Completion Dates"
        Else
            cboDateTypes.EditValue = "Start Dates"
        End If
        dateStart.EditValue = DateSerial(Year(Today), Month(Today), 1)
        dateEnd.EditValue = Today
        ckUseAllDates.Checked = True

        FillCombo(cboLocation, "Location")
        FillCombo(cboClassification, "Classification")
    End Sub

    ''' <summary>
    ''' Lists the values a WorkOrders column holds; the empty first entry means any.
    ''' </summary>
    Private Sub FillCombo(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, ByVal fldName As String)
        cbo.Properties.Items.Clear()
        cbo.Properties.Items.Add("")
        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            conn.Open()
            Dim cmd As New OleDb.OleDbCommand("SELECT DISTINCT " & fldName & " FROM WorkOrders WHERE " & fldName & " IS NOT NULL ORDER BY " & fldName, conn)
            Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader
            Do While rdr.Read
                If Trim(rdr(0).ToString) <> "" Then cbo.Properties.Items.Add(rdr(0).ToString)
            Loop
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The WorkOrders date column the date choice stands for (the same names SSDatesSummary reads).
    ''' </summary>
    Private Function DateField() As String
        Select Case cboDateTypes.Text
            Case "Request Dates"
                Return "DateCreated"
            Case "Scheduled End"
                Return "EndDate"
            Case "Completion Dates"
                Return "CompletionDate"
            Case Else
                Return "StartDate"
        End Select
    End Function

    ''' <summary>
    ''' A date written the way both Jet SQL and a BindingSource filter read it: #12/31/2026#.
    ''' </summary>
    Private Function DateLiteral(ByVal d As Date) As String
        Return "#" & d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
    End Function

    Private Function TextLiteral(ByVal s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        Dim Criteria As New List(Of String)
        Dim fld As String = DateField()

        Select Case cboStatus.SelectedIndex
            Case 1
                Criteria.Add("Status < 9")
            Case 2
                Criteria.Add("Status = 9")
        End Select

        If ckUseAllDates.Checked = False Then
            If Not IsDate(dateStart.EditValue) Or Not IsDate(dateEnd.EditValue) Then
                MessageBox.Show("Please select both a start and an end date.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The end date counts as a whole day.
            Criteria.Add(fld & " >= " & DateLiteral(CDate(dateStart.EditValue).Date))
            Criteria.Add(fld & " < " & DateLiteral(CDate(dateEnd.EditValue).Date.AddDays(1)))
        End If

        If ckUseAllAssets.Checked = False Then
            If Trim(txtAsset.Text) = "" Then
                MessageBox.Show("No Asset is selected.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Criteria.Add("AssetID = " & CInt(txtAsset.Tag).ToString)
        End If

        If ckUseAllMechanics.Checked = False Then
            If Trim(txtMechanic.Text) = "" Then
                MessageBox.Show("No Mechanic is selected.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim MechUID As String = CInt(txtMechanic.Tag).ToString
            Criteria.Add("(Assign1 = " & MechUID & " OR Assign2 = " & MechUID & " OR Assign3 = " & MechUID & ")")
        End If

        If Trim(cboLocation.Text) <> "" Then Criteria.Add("Location = " & TextLiteral(cboLocation.Text))
        If Trim(cboClassification.Text) <> "" Then Criteria.Add("Classification = " & TextLiteral(cboClassification.Text))

        FilterSql = String.Join(" AND ", Criteria)

        GroupBy = cboOrderBy.Text
        ' Reports start a new group whenever the group title changes, so the rows come sorted by it.
        Dim OrderBy As String
        Select Case GroupBy
            Case "Equipment"
                OrderBy = "AssetName, " & fld
            Case "Classifications"
                OrderBy = "Classification, " & fld
            Case "Locations"
                OrderBy = "Location, AssetName, " & fld
            Case Else
                OrderBy = fld
        End Select

        FullSql = "SELECT * FROM WorkOrders"
        If FilterSql <> "" Then FullSql &= " WHERE " & FilterSql
        FullSql &= " ORDER BY " & OrderBy

        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btnSelectAsset_Click(sender As Object, e As EventArgs) Handles btnSelectAsset.Click
        Dim lookups As New smcLookups.clsLookups
        If lookups.ShowAssets(WOData.MainConnect, True, True, "") = 1 Then
            txtAsset.Text = lookups.recDescription
            txtAsset.Tag = lookups.recUID
            ckUseAllAssets.Checked = False
        End If
        lookups = Nothing
    End Sub

    Private Sub btnSelectMechanic_Click(sender As Object, e As EventArgs) Handles btnSelectMechanic.Click
        Dim lookups As New smcLookups.clsLookups
        If lookups.ShowEmployees(WOData.MainConnect, True, True, "") = 1 Then
            txtMechanic.Text = lookups.recName
            txtMechanic.Tag = lookups.recUID
            ckUseAllMechanics.Checked = False
        End If
        lookups = Nothing
    End Sub

    Private Sub ckUseAllDates_CheckedChanged(sender As Object, e As EventArgs) Handles ckUseAllDates.CheckedChanged
        dateStart.Enabled = Not ckUseAllDates.Checked
        dateEnd.Enabled = Not ckUseAllDates.Checked
    End Sub

End Class
