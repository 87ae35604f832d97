Partial Public Class frmWOSettings
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' True while ShowSettings fills the editors, so their change events write nothing back.
    ''' </summary>
    Private Showing As Boolean = False

    ''' <summary>
    ''' Fills the editors that have no binding from the current WOSettings row: the print elements
    ''' and options of the 20-character PMOpts/WOOpts strings, the colours, and the local
    ''' (registry) settings.
    ''' </summary>
    Private Sub ShowSettings()
        ' After CreateWOSettings the new row is in the database only.
        If bsWOSettings.Count < 1 Then taWOSettings.Fill(Me.SyraTia.WOSettings)
        ' If even the refill found no row, the editors keep their values.
        If bsWOSettings.Count < 1 Then Exit Sub

        Dim row As DataRowView = bsWOSettings.Current
        ' Padding makes every position up to 20 readable with Mid.
        Dim PMOpts As String = OptString(row("PMOpts"))
        Dim WOOpts As String = OptString(row("WOOpts"))

        Showing = True

        ' Each check box shows one flag: checked when the character at that position is "1".
        ckPMLogo.Checked = GetOpt(PMOpts, pntLogo)
        ckPMComments.Checked = GetOpt(PMOpts, pntComments)
        ckPMSafety.Checked = GetOpt(PMOpts, pntSafety)
        ckPMTaskIns.Checked = GetOpt(PMOpts, pntTasks)
        ckPMProperty.Checked = GetOpt(PMOpts, pntProperty)
        ckPMPartsUsed.Checked = GetOpt(PMOpts, pntParts)
        ckPMDoneInfo.Checked = GetOpt(PMOpts, pntDoneInfo)
        ckPMPartsNeed.Checked = GetOpt(PMOpts, pntPartsNeed)
        ckPMSteps.Checked = GetOpt(PMOpts, pntSteps)
        ckPMLocation.Checked = GetOpt(PMOpts, pntLocation)

        ' WOOpts uses the same positions as PMOpts, but in a separate string.
        ckWOLogo.Checked = GetOpt(WOOpts, pntLogo)
        ckWOSafety.Checked = GetOpt(WOOpts, pntSafety)
        ckWOTasks.Checked = GetOpt(WOOpts, pntTasks)
        ckWOProperty.Checked = GetOpt(WOOpts, pntProperty)
        ckWOPartsUsed.Checked = GetOpt(WOOpts, pntParts)
        ckWODoneInfo.Checked = GetOpt(WOOpts, pntDoneInfo)
        ckWOPartsNeed.Checked = GetOpt(WOOpts, pntPartsNeed)
        ckWOSteps.Checked = GetOpt(WOOpts, pntSteps)
        ckWOLocation.Checked = GetOpt(WOOpts, pntLocation)

        ' Besides the print flags, PMOpts also holds this notice flag and the time-limit digit.
        ckAllowDoneNotices.Checked = GetOpt(PMOpts, setAllowDoneNotice)
        ' The generation time limit is the digit at its position, 2 to 9 minutes.
        spinTimeLimit.Value = Math.Min(9, Math.Max(2, CInt(Val(Mid(PMOpts, setGenTimeLimit, 1)))))

        ' Each editor's Name is a WOSettings column holding an ARGB integer. A null column shows
        ' as Color.Empty.
        For Each clr As DevExpress.XtraEditors.ColorEdit In ColorEditors()
            If IsDBNull(row(clr.Name)) Then
                clr.EditValue = Color.Empty
            Else
                clr.EditValue = Color.FromArgb(CInt(row(clr.Name)))
            End If
        Next

        ' Read from the registry under two different application names. When the value is missing,
        ' it defaults to checked.
        ckAutoGen.Checked = GetSetting("Maintenance Coordinator ACC", "Scheduler", "AutoGen", "Yes") = "Yes"
        ckPastDue.Checked = GetSetting("Maintenance Coordinator", "Scheduler", "Check Over", "True") = "True"

        Showing = False
    End Sub

    ''' <summary>
    ''' Writes the editors without a binding back into the settings row and saves both settings
    ''' tables and the local settings.
    ''' </summary>
    Private Sub SaveSettings()
        If bsWOSettings.Count < 1 Then Exit Sub
        Dim row As DataRowView = bsWOSettings.Current
        ' Starting from the stored strings keeps any positions that no editor here covers.
        Dim PMOpts As String = OptString(row("PMOpts"))
        Dim WOOpts As String = OptString(row("WOOpts"))

        SetOpt(PMOpts, pntLogo, ckPMLogo.Checked)
        SetOpt(PMOpts, pntComments, ckPMComments.Checked)
        SetOpt(PMOpts, pntSafety, ckPMSafety.Checked)
        SetOpt(PMOpts, pntTasks, ckPMTaskIns.Checked)
        SetOpt(PMOpts, pntProperty, ckPMProperty.Checked)
        SetOpt(PMOpts, pntParts, ckPMPartsUsed.Checked)
        SetOpt(PMOpts, pntDoneInfo, ckPMDoneInfo.Checked)
        SetOpt(PMOpts, pntPartsNeed, ckPMPartsNeed.Checked)
        SetOpt(PMOpts, pntSteps, ckPMSteps.Checked)
        SetOpt(PMOpts, pntLocation, ckPMLocation.Checked)

        SetOpt(WOOpts, pntLogo, ckWOLogo.Checked)
        SetOpt(WOOpts, pntSafety, ckWOSafety.Checked)
        SetOpt(WOOpts, pntTasks, ckWOTasks.Checked)
        SetOpt(WOOpts, pntProperty, ckWOProperty.Checked)
        SetOpt(WOOpts, pntParts, ckWOPartsUsed.Checked)
        SetOpt(WOOpts, pntDoneInfo, ckWODoneInfo.Checked)
        SetOpt(WOOpts, pntPartsNeed, ckWOPartsNeed.Checked)
        SetOpt(WOOpts, pntSteps, ckWOSteps.Checked)
        SetOpt(WOOpts, pntLocation, ckWOLocation.Checked)

        SetOpt(PMOpts, setAllowDoneNotice, ckAllowDoneNotices.Checked)
        ' Writes the spin value back as the digit that ShowSettings reads from the same position.
        Mid(PMOpts, setGenTimeLimit, 1) = CInt(spinTimeLimit.Value).ToString

        ' The colour columns need no step here, because colorEdit_EditValueChanged has already
        ' written them into the row.
        row("PMOpts") = PMOpts
        row("WOOpts") = WOOpts

        ' The registry values are written before the database updates, so they stay saved even if
        ' an Update below throws.
        SaveSetting("Maintenance Coordinator ACC", "Scheduler", "AutoGen", If(ckAutoGen.Checked, "Yes", "No"))
        SaveSetting("Maintenance Coordinator", "Scheduler", "Check Over", If(ckPastDue.Checked, "True", "False"))

        ' EndEdit commits pending edits from the bound editors so Update sees them.
        bsWOSettings.EndEdit()
        taWOSettings.Update(Me.SyraTia.WOSettings)
        bsMainSettings.EndEdit()
        ' MainSettings is saved too, because btnSelectRecipients_Click writes NewWOTo into its
        ' current row.
        taMainSettings.Update(Me.MCMainDataSet.MainSettings)
    End Sub

    Private Function ColorEditors() As DevExpress.XtraEditors.ColorEdit()
        ' These twelve editors are the ones ShowSettings loops over and colorEdit_EditValueChanged
        ' handles. Each name must match a WOSettings column.
        Return New DevExpress.XtraEditors.ColorEdit() {colorPM1, colorPM2, colorPM3, colorPM4, colorContract1, colorContract2,
            colorWO1, colorWO2, colorWO3, colorWO4, colorWO5, colorWO6}
    End Function

    ''' <summary>
    ''' An option string of at least 20 characters; missing flags count as "0".
    ''' </summary>
    Private Function OptString(ByVal value As Object) As String
        ' Null becomes "" and then twenty "0"s, and "101" becomes "101" followed by seventeen
        ' "0"s. Longer strings are kept whole.
        Dim opts As String = ""
        If Not IsDBNull(value) Then opts = CStr(value)
        Return opts.PadRight(20, "0"c)
    End Function

    Private Function GetOpt(ByVal opts As String, ByVal position As Short) As Boolean
        ' Mid is 1-based. A position beyond the string returns "", which reads as False.
        Return Mid(opts, position, 1) = "1"
    End Function

    Private Sub SetOpt(ByRef opts As String, ByVal position As Short, ByVal value As Boolean)
        ' The Mid statement replaces one character in the caller's string (ByRef) without changing
        ' its length.
        Mid(opts, position, 1) = If(value, "1", "0")
    End Sub

    Private Sub bsWOSettings_CurrentChanged(sender As Object, e As EventArgs) Handles bsWOSettings.CurrentChanged
        ' Re-shows the unbound editors whenever another row becomes current, for example after a
        ' fill.
        If bsWOSettings.Count > 0 Then ShowSettings()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            SaveSettings()
        Catch ex As Exception
            ' SaveSettings has no handler of its own, so any failure in the writes or updates ends
            ' up here.
            MessageBox.Show(ex.Message, "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The dialog stays open, so the settings can be corrected or cancelled.
            Me.DialogResult = DialogResult.None
        End Try
    End Sub

    Private Sub btnSelectRecipients_Click(sender As Object, e As EventArgs) Handles btnSelectRecipients.Click
        ' A single space is passed when the box is blank.
        Dim LastList As String = " "
        If Trim(txtNewNotices.Text) <> "" Then LastList = txtNewNotices.Text

        Dim clsMail As New smcMail.clsMail
        ' A result of 1 means recipients were chosen. They go both into the MainSettings row,
        ' which SaveSettings then updates, and into the box.
        If clsMail.ShowRecipients(connMain, LastList, " ", True) = 1 Then
            If bsMainSettings.Count > 0 Then CType(bsMainSettings.Current, DataRowView)("NewWOTo") = clsMail.MailTo
            txtNewNotices.Text = clsMail.MailTo
        End If
        clsMail = Nothing
    End Sub

    ''' <summary>
    ''' A colour picked in one of the type colour editors goes to the WOSettings column of the
    ''' editor's name.
    ''' </summary>
    Private Sub colorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles colorContract1.EditValueChanged, colorContract2.EditValueChanged,
        colorPM1.EditValueChanged, colorPM2.EditValueChanged, colorPM3.EditValueChanged, colorPM4.EditValueChanged,
        colorWO1.EditValueChanged, colorWO2.EditValueChanged, colorWO3.EditValueChanged, colorWO4.EditValueChanged, colorWO5.EditValueChanged, colorWO6.EditValueChanged
        ' The Showing test stops ShowSettings' own assignments from being written back into the
        ' row.
        If Showing Or bsWOSettings.Count < 1 Then Exit Sub
        Dim clr As DevExpress.XtraEditors.ColorEdit = sender
        Dim row As DataRowView = bsWOSettings.Current
        ' An empty colour or a value that is not a Color is stored as DBNull, which ShowSettings
        ' reads back as Color.Empty.
        If TypeOf clr.EditValue Is Color AndAlso Not CType(clr.EditValue, Color).IsEmpty Then
            row(clr.Name) = CType(clr.EditValue, Color).ToArgb
        Else
            row(clr.Name) = DBNull.Value
        End If
    End Sub

End Class
