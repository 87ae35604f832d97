<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRptSummary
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
        Me.grpWorkOrders = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cboStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cboLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cboClassification = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpDates = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cboDateTypes = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.dateStart = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.dateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.ckUseAllDates = New DevExpress.XtraEditors.CheckEdit()
        Me.grpAsset = New DevExpress.XtraEditors.GroupControl()
        Me.txtAsset = New DevExpress.XtraEditors.TextEdit()
        Me.btnSelectAsset = New DevExpress.XtraEditors.SimpleButton()
        Me.ckUseAllAssets = New DevExpress.XtraEditors.CheckEdit()
        Me.grpMechanic = New DevExpress.XtraEditors.GroupControl()
        Me.txtMechanic = New DevExpress.XtraEditors.TextEdit()
        Me.btnSelectMechanic = New DevExpress.XtraEditors.SimpleButton()
        Me.ckUseAllMechanics = New DevExpress.XtraEditors.CheckEdit()
        Me.grpReport = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cboOrderBy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckInstructions = New DevExpress.XtraEditors.CheckEdit()
        Me.ckDelays = New DevExpress.XtraEditors.CheckEdit()
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.grpWorkOrders.SuspendLayout()
        Me.grpDates.SuspendLayout()
        Me.grpAsset.SuspendLayout()
        Me.grpMechanic.SuspendLayout()
        Me.grpReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWorkOrders
        '
        Me.grpWorkOrders.Controls.Add(Me.LabelControl1)
        Me.grpWorkOrders.Controls.Add(Me.cboStatus)
        Me.grpWorkOrders.Controls.Add(Me.LabelControl2)
        Me.grpWorkOrders.Controls.Add(Me.cboLocation)
        Me.grpWorkOrders.Controls.Add(Me.LabelControl3)
        Me.grpWorkOrders.Controls.Add(Me.cboClassification)
        Me.grpWorkOrders.Location = New System.Drawing.Point(12, 12)
        Me.grpWorkOrders.Name = "grpWorkOrders"
        Me.grpWorkOrders.Size = New System.Drawing.Size(290, 120)
        Me.grpWorkOrders.TabIndex = 0
        Me.grpWorkOrders.Text = "Work Orders"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl1.Text = "Status:"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(98, 25)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Properties.Items.AddRange(New Object() {"All Work Orders", "Open Work Orders", "Completed Work Orders"})
        Me.cboStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStatus.Size = New System.Drawing.Size(180, 20)
        Me.cboStatus.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl2.Text = "Location:"
        '
        'cboLocation
        '
        Me.cboLocation.Location = New System.Drawing.Point(98, 55)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboLocation.Size = New System.Drawing.Size(180, 20)
        Me.cboLocation.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 88)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl3.Text = "Classification:"
        '
        'cboClassification
        '
        Me.cboClassification.Location = New System.Drawing.Point(98, 85)
        Me.cboClassification.Name = "cboClassification"
        Me.cboClassification.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboClassification.Size = New System.Drawing.Size(180, 20)
        Me.cboClassification.TabIndex = 2
        '
        'grpDates
        '
        Me.grpDates.Controls.Add(Me.LabelControl7)
        Me.grpDates.Controls.Add(Me.cboDateTypes)
        Me.grpDates.Controls.Add(Me.LabelControl4)
        Me.grpDates.Controls.Add(Me.dateStart)
        Me.grpDates.Controls.Add(Me.LabelControl5)
        Me.grpDates.Controls.Add(Me.dateEnd)
        Me.grpDates.Controls.Add(Me.ckUseAllDates)
        Me.grpDates.Location = New System.Drawing.Point(12, 140)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(290, 150)
        Me.grpDates.TabIndex = 1
        Me.grpDates.Text = "Dates"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl7.Text = "Dates of:"
        '
        'cboDateTypes
        '
        Me.cboDateTypes.Location = New System.Drawing.Point(98, 25)
        Me.cboDateTypes.Name = "cboDateTypes"
        Me.cboDateTypes.Properties.Items.AddRange(New Object() {"Start Dates", "Request Dates", "Scheduled End", "Completion Dates"})
        Me.cboDateTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDateTypes.Size = New System.Drawing.Size(180, 20)
        Me.cboDateTypes.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl4.Text = "From:"
        '
        'dateStart
        '
        Me.dateStart.Location = New System.Drawing.Point(98, 55)
        Me.dateStart.Name = "dateStart"
        Me.dateStart.Size = New System.Drawing.Size(180, 20)
        Me.dateStart.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 88)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl5.Text = "To:"
        '
        'dateEnd
        '
        Me.dateEnd.Location = New System.Drawing.Point(98, 85)
        Me.dateEnd.Name = "dateEnd"
        Me.dateEnd.Size = New System.Drawing.Size(180, 20)
        Me.dateEnd.TabIndex = 2
        '
        'ckUseAllDates
        '
        Me.ckUseAllDates.Location = New System.Drawing.Point(98, 115)
        Me.ckUseAllDates.Name = "ckUseAllDates"
        Me.ckUseAllDates.Properties.Caption = "Use all dates"
        Me.ckUseAllDates.Size = New System.Drawing.Size(180, 22)
        Me.ckUseAllDates.TabIndex = 3
        '
        'grpAsset
        '
        Me.grpAsset.Controls.Add(Me.txtAsset)
        Me.grpAsset.Controls.Add(Me.btnSelectAsset)
        Me.grpAsset.Controls.Add(Me.ckUseAllAssets)
        Me.grpAsset.Location = New System.Drawing.Point(312, 12)
        Me.grpAsset.Name = "grpAsset"
        Me.grpAsset.Size = New System.Drawing.Size(290, 85)
        Me.grpAsset.TabIndex = 2
        Me.grpAsset.Text = "Asset"
        '
        'txtAsset
        '
        Me.txtAsset.Location = New System.Drawing.Point(10, 25)
        Me.txtAsset.Name = "txtAsset"
        Me.txtAsset.Properties.ReadOnly = True
        Me.txtAsset.Size = New System.Drawing.Size(230, 20)
        Me.txtAsset.TabIndex = 0
        '
        'btnSelectAsset
        '
        Me.btnSelectAsset.Location = New System.Drawing.Point(246, 24)
        Me.btnSelectAsset.Name = "btnSelectAsset"
        Me.btnSelectAsset.Size = New System.Drawing.Size(32, 22)
        Me.btnSelectAsset.TabIndex = 1
        Me.btnSelectAsset.Text = "..."
        '
        'ckUseAllAssets
        '
        Me.ckUseAllAssets.Checked = True
        Me.ckUseAllAssets.Location = New System.Drawing.Point(10, 52)
        Me.ckUseAllAssets.Name = "ckUseAllAssets"
        Me.ckUseAllAssets.Properties.Caption = "All assets"
        Me.ckUseAllAssets.Size = New System.Drawing.Size(230, 22)
        Me.ckUseAllAssets.TabIndex = 2
        '
        'grpMechanic
        '
        Me.grpMechanic.Controls.Add(Me.txtMechanic)
        Me.grpMechanic.Controls.Add(Me.btnSelectMechanic)
        Me.grpMechanic.Controls.Add(Me.ckUseAllMechanics)
        Me.grpMechanic.Location = New System.Drawing.Point(312, 105)
        Me.grpMechanic.Name = "grpMechanic"
        Me.grpMechanic.Size = New System.Drawing.Size(290, 85)
        Me.grpMechanic.TabIndex = 3
        Me.grpMechanic.Text = "Mechanic"
        '
        'txtMechanic
        '
        Me.txtMechanic.Location = New System.Drawing.Point(10, 25)
        Me.txtMechanic.Name = "txtMechanic"
        Me.txtMechanic.Properties.ReadOnly = True
        Me.txtMechanic.Size = New System.Drawing.Size(230, 20)
        Me.txtMechanic.TabIndex = 0
        '
        'btnSelectMechanic
        '
        Me.btnSelectMechanic.Location = New System.Drawing.Point(246, 24)
        Me.btnSelectMechanic.Name = "btnSelectMechanic"
        Me.btnSelectMechanic.Size = New System.Drawing.Size(32, 22)
        Me.btnSelectMechanic.TabIndex = 1
        Me.btnSelectMechanic.Text = "..."
        '
        'ckUseAllMechanics
        '
        Me.ckUseAllMechanics.Checked = True
        Me.ckUseAllMechanics.Location = New System.Drawing.Point(10, 52)
        Me.ckUseAllMechanics.Name = "ckUseAllMechanics"
        Me.ckUseAllMechanics.Properties.Caption = "All mechanics"
        Me.ckUseAllMechanics.Size = New System.Drawing.Size(230, 22)
        Me.ckUseAllMechanics.TabIndex = 2
        '
        'grpReport
        '
        Me.grpReport.Controls.Add(Me.LabelControl6)
        Me.grpReport.Controls.Add(Me.cboOrderBy)
        Me.grpReport.Controls.Add(Me.ckInstructions)
        Me.grpReport.Controls.Add(Me.ckDelays)
        Me.grpReport.Location = New System.Drawing.Point(312, 198)
        Me.grpReport.Name = "grpReport"
        Me.grpReport.Size = New System.Drawing.Size(290, 92)
        Me.grpReport.TabIndex = 4
        Me.grpReport.Text = "Report"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl6.Text = "Group / Sort by:"
        '
        'cboOrderBy
        '
        Me.cboOrderBy.Location = New System.Drawing.Point(98, 25)
        Me.cboOrderBy.Name = "cboOrderBy"
        Me.cboOrderBy.Properties.Items.AddRange(New Object() {"Equipment", "Classifications", "Locations", "Weeks", "Months", "Quarters", "Years"})
        Me.cboOrderBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboOrderBy.Size = New System.Drawing.Size(180, 20)
        Me.cboOrderBy.TabIndex = 0
        '
        'ckInstructions
        '
        Me.ckInstructions.Location = New System.Drawing.Point(10, 56)
        Me.ckInstructions.Name = "ckInstructions"
        Me.ckInstructions.Properties.Caption = "Instructions"
        Me.ckInstructions.Size = New System.Drawing.Size(130, 22)
        Me.ckInstructions.TabIndex = 1
        '
        'ckDelays
        '
        Me.ckDelays.Location = New System.Drawing.Point(148, 56)
        Me.ckDelays.Name = "ckDelays"
        Me.ckDelays.Properties.Caption = "Delays"
        Me.ckDelays.Size = New System.Drawing.Size(130, 22)
        Me.ckDelays.TabIndex = 2
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(416, 302)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(90, 28)
        Me.btnAccept.TabIndex = 5
        Me.btnAccept.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(512, 302)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmRptSummary
        '
        Me.AcceptButton = Me.btnAccept
        Me.CancelButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 342)
        Me.Controls.Add(Me.grpWorkOrders)
        Me.Controls.Add(Me.grpDates)
        Me.Controls.Add(Me.grpAsset)
        Me.Controls.Add(Me.grpMechanic)
        Me.Controls.Add(Me.grpReport)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRptSummary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Criteria"
        Me.grpWorkOrders.ResumeLayout(False)
        Me.grpDates.ResumeLayout(False)
        Me.grpAsset.ResumeLayout(False)
        Me.grpMechanic.ResumeLayout(False)
        Me.grpReport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWorkOrders As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboClassification As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grpDates As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateTypes As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ckUseAllDates As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpAsset As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAsset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSelectAsset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ckUseAllAssets As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpMechanic As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtMechanic As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSelectMechanic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ckUseAllMechanics As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpReport As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboOrderBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckInstructions As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckDelays As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
