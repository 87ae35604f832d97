<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWOComplete
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWorkOrder = New DevExpress.XtraEditors.LabelControl()
        Me.grpCompletion = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dateDone = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompletedBy = New DevExpress.XtraEditors.TextEdit()
        Me.btnSelectMechanic = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cboActHours = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cboActMinutes = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDelays = New DevExpress.XtraEditors.MemoEdit()
        Me.grpOptions = New DevExpress.XtraEditors.GroupControl()
        Me.ckUpdateStatus = New DevExpress.XtraEditors.CheckEdit()
        Me.ckPercentage = New DevExpress.XtraEditors.CheckEdit()
        Me.ckUpdateCosts = New DevExpress.XtraEditors.CheckEdit()
        Me.ckUpdateMeter = New DevExpress.XtraEditors.CheckEdit()
        Me.ckSavetoHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAllAssets = New DevExpress.XtraEditors.CheckEdit()
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.grpCompletion.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWorkOrder
        '
        Me.lblWorkOrder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkOrder.Location = New System.Drawing.Point(12, 9)
        Me.lblWorkOrder.Name = "lblWorkOrder"
        Me.lblWorkOrder.Size = New System.Drawing.Size(520, 20)
        Me.lblWorkOrder.Text = "Work Order"
        '
        'grpCompletion
        '
        Me.grpCompletion.Controls.Add(Me.LabelControl1)
        Me.grpCompletion.Controls.Add(Me.dateDone)
        Me.grpCompletion.Controls.Add(Me.LabelControl2)
        Me.grpCompletion.Controls.Add(Me.txtCompletedBy)
        Me.grpCompletion.Controls.Add(Me.btnSelectMechanic)
        Me.grpCompletion.Controls.Add(Me.LabelControl3)
        Me.grpCompletion.Controls.Add(Me.cboActHours)
        Me.grpCompletion.Controls.Add(Me.LabelControl4)
        Me.grpCompletion.Controls.Add(Me.cboActMinutes)
        Me.grpCompletion.Controls.Add(Me.LabelControl5)
        Me.grpCompletion.Controls.Add(Me.LabelControl6)
        Me.grpCompletion.Controls.Add(Me.txtDelays)
        Me.grpCompletion.Location = New System.Drawing.Point(12, 35)
        Me.grpCompletion.Name = "grpCompletion"
        Me.grpCompletion.Size = New System.Drawing.Size(300, 280)
        Me.grpCompletion.TabIndex = 0
        Me.grpCompletion.Text = "Completion"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(95, 20)
        Me.LabelControl1.Text = "Date Completed:"
        '
        'dateDone
        '
        Me.dateDone.Location = New System.Drawing.Point(110, 25)
        Me.dateDone.Name = "dateDone"
        Me.dateDone.Size = New System.Drawing.Size(140, 20)
        Me.dateDone.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(95, 20)
        Me.LabelControl2.Text = "Completed By:"
        '
        'txtCompletedBy
        '
        Me.txtCompletedBy.Location = New System.Drawing.Point(110, 55)
        Me.txtCompletedBy.MaxLength = 40
        Me.txtCompletedBy.Name = "txtCompletedBy"
        Me.txtCompletedBy.Size = New System.Drawing.Size(140, 20)
        Me.txtCompletedBy.TabIndex = 1
        '
        'btnSelectMechanic
        '
        Me.btnSelectMechanic.Location = New System.Drawing.Point(255, 54)
        Me.btnSelectMechanic.Name = "btnSelectMechanic"
        Me.btnSelectMechanic.Size = New System.Drawing.Size(30, 22)
        Me.btnSelectMechanic.TabIndex = 2
        Me.btnSelectMechanic.Text = "..."
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 88)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(95, 20)
        Me.LabelControl3.Text = "Down Time:"
        '
        'cboActHours
        '
        Me.cboActHours.Location = New System.Drawing.Point(110, 85)
        Me.cboActHours.Name = "cboActHours"
        Me.cboActHours.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.cboActHours.Size = New System.Drawing.Size(50, 20)
        Me.cboActHours.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(162, 88)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(26, 20)
        Me.LabelControl4.Text = "hrs"
        '
        'cboActMinutes
        '
        Me.cboActMinutes.Location = New System.Drawing.Point(190, 85)
        Me.cboActMinutes.Name = "cboActMinutes"
        Me.cboActMinutes.Properties.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.cboActMinutes.Size = New System.Drawing.Size(50, 20)
        Me.cboActMinutes.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(242, 88)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 20)
        Me.LabelControl5.Text = "mins"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 116)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(270, 18)
        Me.LabelControl6.Text = "Delays and completion notes:"
        '
        'txtDelays
        '
        Me.txtDelays.Location = New System.Drawing.Point(12, 136)
        Me.txtDelays.Name = "txtDelays"
        Me.txtDelays.Size = New System.Drawing.Size(274, 130)
        Me.txtDelays.TabIndex = 5
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.ckUpdateStatus)
        Me.grpOptions.Controls.Add(Me.ckPercentage)
        Me.grpOptions.Controls.Add(Me.ckUpdateCosts)
        Me.grpOptions.Controls.Add(Me.ckUpdateMeter)
        Me.grpOptions.Controls.Add(Me.ckSavetoHistory)
        Me.grpOptions.Controls.Add(Me.ckAllAssets)
        Me.grpOptions.Location = New System.Drawing.Point(322, 35)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(250, 280)
        Me.grpOptions.TabIndex = 1
        Me.grpOptions.Text = "Options"
        '
        'ckUpdateStatus
        '
        Me.ckUpdateStatus.Checked = True
        Me.ckUpdateStatus.Location = New System.Drawing.Point(12, 28)
        Me.ckUpdateStatus.Name = "ckUpdateStatus"
        Me.ckUpdateStatus.Properties.Caption = "Set the status to Completed"
        Me.ckUpdateStatus.Size = New System.Drawing.Size(230, 22)
        Me.ckUpdateStatus.TabIndex = 0
        '
        'ckPercentage
        '
        Me.ckPercentage.Checked = True
        Me.ckPercentage.Location = New System.Drawing.Point(12, 58)
        Me.ckPercentage.Name = "ckPercentage"
        Me.ckPercentage.Properties.Caption = "Set the work done to 100%"
        Me.ckPercentage.Size = New System.Drawing.Size(230, 22)
        Me.ckPercentage.TabIndex = 1
        '
        'ckUpdateCosts
        '
        Me.ckUpdateCosts.Checked = True
        Me.ckUpdateCosts.Location = New System.Drawing.Point(12, 88)
        Me.ckUpdateCosts.Name = "ckUpdateCosts"
        Me.ckUpdateCosts.Properties.Caption = "Calculate the work order costs"
        Me.ckUpdateCosts.Size = New System.Drawing.Size(230, 22)
        Me.ckUpdateCosts.TabIndex = 2
        '
        'ckUpdateMeter
        '
        Me.ckUpdateMeter.Checked = True
        Me.ckUpdateMeter.Location = New System.Drawing.Point(12, 118)
        Me.ckUpdateMeter.Name = "ckUpdateMeter"
        Me.ckUpdateMeter.Properties.Caption = "Refresh the asset's meter reading"
        Me.ckUpdateMeter.Size = New System.Drawing.Size(230, 22)
        Me.ckUpdateMeter.TabIndex = 3
        '
        'ckSavetoHistory
        '
        Me.ckSavetoHistory.Checked = True
        Me.ckSavetoHistory.Location = New System.Drawing.Point(12, 148)
        Me.ckSavetoHistory.Name = "ckSavetoHistory"
        Me.ckSavetoHistory.Properties.Caption = "Save to the asset's history"
        Me.ckSavetoHistory.Size = New System.Drawing.Size(230, 22)
        Me.ckSavetoHistory.TabIndex = 4
        '
        'ckAllAssets
        '
        Me.ckAllAssets.Location = New System.Drawing.Point(30, 174)
        Me.ckAllAssets.Name = "ckAllAssets"
        Me.ckAllAssets.Properties.Caption = "For all assets of the work order"
        Me.ckAllAssets.Size = New System.Drawing.Size(212, 22)
        Me.ckAllAssets.TabIndex = 5
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(386, 327)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(90, 28)
        Me.btnAccept.TabIndex = 2
        Me.btnAccept.Text = "Complete"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(482, 327)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmWOComplete
        '
        Me.AcceptButton = Me.btnAccept
        Me.CancelButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 367)
        Me.Controls.Add(Me.lblWorkOrder)
        Me.Controls.Add(Me.grpCompletion)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWOComplete"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Complete Work Order"
        Me.grpCompletion.ResumeLayout(False)
        Me.grpOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWorkOrder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpCompletion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateDone As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompletedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSelectMechanic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboActHours As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboActMinutes As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDelays As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents grpOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckUpdateStatus As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckPercentage As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckUpdateCosts As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckUpdateMeter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckSavetoHistory As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckAllAssets As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
