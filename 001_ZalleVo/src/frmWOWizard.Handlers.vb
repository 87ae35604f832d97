Imports DevExpress.XtraEditors

Partial Public Class frmWOWizard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Mono's BindingSource stays on no row (Position -1) when the rows are loaded into an already
    ''' filtered source, as LoadandConnect does; the first row is made current as on .NET.
    ''' </summary>
    Private Sub frmWOWizard_FirstRow(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each bs As BindingSource In {bsWorkOrders, bsWOAssets, bsWOInstructions}
            If bs.Count > 0 And bs.Position < 0 Then bs.Position = 0
        Next
    End Sub

    ''' <summary>
    ''' Mono's BindingSource.AddNew leaves Current on the row that was current before; the row being
    ''' added is made current here, as on .NET, so AddWorkOrder, AddAsset and AddPMInstructions fill
    ''' the new row.
    ''' </summary>
    Private Sub NewRowCurrent(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles bsWorkOrders.ListChanged,
        bsWOAssets.ListChanged, bsWOInstructions.ListChanged
        modEditControl.NewRowCurrent(sender, e)
    End Sub

    ''' <summary>
    ''' AssignEmployee puts the people into plain text boxes; their bound values reach the work
    ''' order here (see modEditControl.WriteBoundValues).
    ''' </summary>
    Private Sub PersonChanged(sender As Object, e As EventArgs) Handles txtAssign1.TextChanged, txtAssign2.TextChanged,
        txtAssign3.TextChanged, txtRequesterName.TextChanged, txtRequestMail.TextChanged
        modEditControl.WriteBoundValues(sender, e)
    End Sub

    Private Sub cboTaskType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTaskType.SelectedIndexChanged
        If cboTaskType.SelectedIndex > -1 Then TaskTypeOptions(cboTaskType.SelectedIndex)
    End Sub

    Private Sub dateStart_EditValueChanged(sender As Object, e As EventArgs) Handles dateStart.EditValueChanged
        ValidateDates()
    End Sub

    Private Sub dateEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dateEnd.EditValueChanged
        ValidateDates()
    End Sub

    ''' <summary>
    ''' Append links an asset through the lookup; Remove and the other buttons keep the navigator's
    ''' own action (the asset rows are saved with Save and Close).
    ''' </summary>
    Private Sub dataWOAssets_ButtonClick(sender As Object, e As NavigatorButtonClickEventArgs) Handles dataWOAssets.ButtonClick
        If bsWorkOrders.Count < 1 Or meReadOnly Then Exit Sub
        If e.Button.ButtonType = NavigatorButtonType.Append Then
            e.Handled = True
            AddAsset()
        End If
    End Sub

    Private Sub dataInstructions_ButtonClick(sender As Object, e As NavigatorButtonClickEventArgs) Handles dataInstructions.ButtonClick
        If bsWorkOrders.Count < 1 Or meReadOnly Then Exit Sub
        If e.Button.ButtonType = NavigatorButtonType.Remove Then
            e.Handled = True
            If bsWOInstructions.Count > 0 Then RemoveInstructions()
        ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
            e.Handled = True
            AddPMInstructions()
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected PM instruction of the library in the editor and saves the edited text.
    ''' </summary>
    Private Sub btnEditPMIns_Click(sender As Object, e As EventArgs) Handles btnEditPMIns.Click
        If bsWOInstructions.Count < 1 Then Exit Sub
        Dim xDRV As DataRowView = bsWOInstructions.Current
        Dim Uid As Integer = xDRV("InstructID")
        EditInstructions(Uid, "Repair Procedures Editor")
    End Sub

    Private Sub btnEditSafety_Click(sender As Object, e As EventArgs) Handles btnEditSafety.Click
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim xDRV As DataRowView = bsWorkOrders.Current
        ' -1 or null means no safety instructions are assigned.
        If IsDBNull(xDRV("SafetyID")) Then Exit Sub
        If xDRV("SafetyID") < 0 Then Exit Sub
        EditInstructions(xDRV("SafetyID"), "Safety Instructions")
    End Sub

    Private Sub EditInstructions(ByVal Uid As Integer, ByVal Title As String)
        Me.Cursor = Cursors.WaitCursor
        Dim RepairForm As New smcWorkOrders.clsWorkOrders
        If RepairForm.ShowRepair(WOConnect(), GetInstructions(Uid), Title, meReadOnly, "") = 1 And Not meReadOnly Then
            UpdateInstructions(Uid, RepairForm.RTFText)
        End If
        RepairForm = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSelectSafety_Click(sender As Object, e As EventArgs) Handles btnSelectSafety.Click
        If bsWorkOrders.Count < 1 Or meReadOnly Then Exit Sub
        Dim insForm As New smcWorkOrders.clsWorkOrders
        If insForm.ShowInstructions(WOConnect(), smcWorkOrders.clsWorkOrders.InsTypes.Safety, False, False) = 1 Then
            Dim xDRV As DataRowView = bsWorkOrders.Current
            xDRV("SafetyID") = insForm.InsUID
            txtSafetyIns.Text = modWorkFunctions.InstructionTitle(insForm.InsUID)
        End If
        insForm = Nothing
    End Sub

End Class
