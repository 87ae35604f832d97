''' <summary>
''' Collects a date range and optional mechanic and asset filters, then builds a SQL SELECT over
''' WorkOrders from them. A caller sets the form up through LoadAndConnect before showing it. The
''' lookup buttons store each chosen record's UID in the text box's Tag, and btnAccept_Click reads
''' it from there. On accept, the query is left in the form's Tag, DialogResult becomes OK and the
''' form hides rather than closes. Date edits keep the end date from falling before the start date.
''' </summary>
Public Class frmRptProjections
    ''' <summary>
    ''' True filters on StartDate and False on CompletionDate; LoadAndConnect sets it.
    ''' </summary>
    Private UseStartDates As Boolean = True
    Private Sub frmRptProjections_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dateStart.EditValue = Now
        dateEnd.EditValue = Now
    End Sub

    Public Sub LoadAndConnect(DialogTitle As String, UseStartDate As Boolean, ByRef HideAssets As Boolean, HideMechanics As Boolean, Optional HideUseAll As Boolean = False)
        Me.Text = DialogTitle

        UseStartDates = UseStartDate


        ' Mechanic and Asset combinations
        If HideAssets = True Then
            ckUseAllAssets.Checked = True
            groupAsset.Enabled = False
            ' Moving the group far off-screen takes it out of view as well as disabling it, and
            ' the form is shortened to 279.
            groupAsset.Location = New System.Drawing.Point(5000, 5000)
            Me.Height = 279
        End If
        If HideMechanics = True Then
            ckUseAllMechanics.Checked = True
            groupMechanic.Enabled = False
            groupMechanic.Location = New System.Drawing.Point(5000, 5000)
            ' When only mechanics are hidden, the asset group moves up into the freed space at
            ' (17, 136).
            If HideAssets = False Then groupAsset.Location = New System.Drawing.Point(17, 136)
            Me.Height = 279
        End If

        If HideUseAll = True Then
            ckUseAllAssets.Visible = False
            ckUseAllMechanics.Visible = False
        Else
            ckUseAllAssets.Visible = True
            ckUseAllMechanics.Visible = True

            ' Unless HideUseAll is set, both "use all" boxes end up checked, so the report starts
            ' without mechanic or asset filters.
            ckUseAllAssets.Checked = True
            ckUseAllMechanics.Checked = True

        End If
    End Sub

    Private Sub btnAccept_Click(sender As System.Object, e As System.EventArgs) Handles btnAccept.Click
        ' WOType >= 0 gives a base clause, so each later filter can be appended starting with AND.
        Dim mySQL As String = "SELECT * FROM WorkOrders WHERE WOType >= 0 "
        Dim AssetUID As Integer
        Dim MechUID As Integer

        If ckUseAllDates.Checked = False Then
            ' Only the date parts are compared, so the same day with different times still
            ' prompts; any answer but Yes, including Cancel, builds no query.
            If DateValue(CType(dateStart.EditValue, String)) = DateValue(CType(dateEnd.EditValue, String)) Then
                If MessageBox.Show("WARNING: The selected Start and End Dates are the same! Do you want to continue?", "Same Report Dates", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            If UseStartDates = True Then
                ' Invariant culture fixes the literal layout, e.g. 5 March 2024 14:05 becomes
                ' #03/05/2024 14:05:00#. Times are kept, so the bounds are the editors' full
                ' date-time values.
                mySQL += String.Format(System.Globalization.CultureInfo.InvariantCulture, "AND StartDate >= #{0:MM/dd/yyyy HH:mm:ss}# AND StartDate <= #{1:MM/dd/yyyy HH:mm:ss}# ", dateStart.EditValue, dateEnd.EditValue)
            Else
                mySQL += String.Format(System.Globalization.CultureInfo.InvariantCulture, "AND CompletionDate >= #{0:MM/dd/yyyy HH:mm:ss}# AND CompletionDate <= #{1:MM/dd/yyyy HH:mm:ss}# ", dateStart.EditValue, dateEnd.EditValue)
            End If
        End If


        If ckUseAllMechanics.Checked = False Then
            If Trim(txtMechanic.Text) = "" Then
                MessageBox.Show("No Mechanic is selected to the create report on.", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            MechUID = txtMechanic.Tag
            ' The dialog title picks the filter: the closed-by-mechanic report matches the name
            ' against CompletedBy with quotes doubled, and the others match the UID against any of
            ' the three Assign columns.
            If Me.Text <> "Closed by Mechanic Report" Then
                mySQL += "AND (Assign1 = " & MechUID.ToString & " OR Assign2 = " & MechUID.ToString & " OR Assign3 = " & MechUID.ToString & ") "
            Else
                mySQL += "AND CompletedBy = '" & txtMechanic.Text.Replace("'", "''") & "' "
            End If
        End If

        If ckUseAllAssets.Checked = False Then
            If Trim(txtAsset.Text) = "" Then
                MessageBox.Show("No Asset is selected to the create report on.", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            AssetUID = txtAsset.Tag
            ' As the last clause, this one needs no trailing space.
            mySQL += "AND AssetID = " & AssetUID.ToString
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The caller reads the query from Tag once the dialog returns; hiding keeps the instance
        ' alive for that.
        Me.Tag = mySQL

        Me.Hide()

    End Sub

    Private Sub btnSelectMechanic_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectMechanic.Click
        Dim lookups As smcLookups.clsLookups
        lookups = New smcLookups.clsLookups
        Dim Rval As Integer = lookups.ShowEmployees(WOData.MainConnect, True, True, "")
        ' Only a return of 1 counts as a selection. Choosing someone unchecks "use all" so the
        ' filter takes effect.
        If Rval = 1 Then
            txtMechanic.Tag = lookups.recUID
            txtMechanic.Text = lookups.recName
            ckUseAllMechanics.Checked = False
        End If
        lookups = Nothing
    End Sub

    Private Sub btnSelectAsset_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectAsset.Click
        Dim lookups As smcLookups.clsLookups
        lookups = New smcLookups.clsLookups
        Dim Rval As Integer = lookups.ShowAssets(WOData.MainConnect, True, True, "")
        If Rval = 1 Then
            txtAsset.Text = lookups.recDescription
            txtAsset.Tag = lookups.recUID
            ckUseAllAssets.Checked = False

        End If
        lookups = Nothing
    End Sub

    Private Sub dateStart_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dateStart.EditValueChanged
        ValidateDates()
    End Sub

    Private Sub ValidateDates()
        ' If start moves past end, end is set to start, e.g. start 10th and end 8th gives end the
        ' 10th. That raises dateEnd's change event again, which finds the dates equal and stops.
        If DateValue(CType(dateStart.EditValue, String)) > DateValue(CType(dateEnd.EditValue, String)) Then
            dateEnd.EditValue = dateStart.EditValue
        End If
    End Sub

    Private Sub dateEnd_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dateEnd.EditValueChanged
        ValidateDates()
    End Sub

End Class
