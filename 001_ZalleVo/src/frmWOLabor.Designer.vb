<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWOLabor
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblWOid = New System.Windows.Forms.Label()
        Me.bsWOLabor = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMechanic = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoursNeed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoursWorked = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpTime = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.spinHoursNeed = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.spinHoursWorked = New DevExpress.XtraEditors.SpinEdit()
        Me.lblTotals = New DevExpress.XtraEditors.LabelControl()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.bsWOLabor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Work Order Labor"
        '
        'lblWOid
        '
        Me.lblWOid.Location = New System.Drawing.Point(18, 44)
        Me.lblWOid.Name = "lblWOid"
        Me.lblWOid.Size = New System.Drawing.Size(600, 18)
        Me.lblWOid.TabIndex = 1
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsWOLabor
        Me.GridControl1.Location = New System.Drawing.Point(18, 68)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(400, 260)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colMechanic, Me.colHoursNeed, Me.colHoursWorked})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colMechanic
        '
        Me.colMechanic.Caption = "Mechanic"
        Me.colMechanic.FieldName = "Mechanic"
        Me.colMechanic.Name = "colMechanic"
        Me.colMechanic.OptionsColumn.AllowEdit = False
        Me.colMechanic.Visible = True
        Me.colMechanic.VisibleIndex = 0
        Me.colMechanic.Width = 180
        '
        'colHoursNeed
        '
        Me.colHoursNeed.Caption = "Needed (mins)"
        Me.colHoursNeed.FieldName = "HoursNeed"
        Me.colHoursNeed.Name = "colHoursNeed"
        Me.colHoursNeed.OptionsColumn.AllowEdit = False
        Me.colHoursNeed.Visible = True
        Me.colHoursNeed.VisibleIndex = 1
        Me.colHoursNeed.Width = 90
        '
        'colHoursWorked
        '
        Me.colHoursWorked.Caption = "Worked (mins)"
        Me.colHoursWorked.FieldName = "HoursWorked"
        Me.colHoursWorked.Name = "colHoursWorked"
        Me.colHoursWorked.OptionsColumn.AllowEdit = False
        Me.colHoursWorked.Visible = True
        Me.colHoursWorked.VisibleIndex = 2
        Me.colHoursWorked.Width = 90
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.LabelControl1)
        Me.grpTime.Controls.Add(Me.spinHoursNeed)
        Me.grpTime.Controls.Add(Me.LabelControl2)
        Me.grpTime.Controls.Add(Me.spinHoursWorked)
        Me.grpTime.Location = New System.Drawing.Point(432, 68)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(200, 100)
        Me.grpTime.TabIndex = 3
        Me.grpTime.Text = "Time (minutes)"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 30)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 20)
        Me.LabelControl1.Text = "Needed:"
        '
        'spinHoursNeed
        '
        Me.spinHoursNeed.Location = New System.Drawing.Point(96, 27)
        Me.spinHoursNeed.Name = "spinHoursNeed"
        Me.spinHoursNeed.Properties.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spinHoursNeed.Properties.IsFloatValue = False
        Me.spinHoursNeed.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.spinHoursNeed.Size = New System.Drawing.Size(90, 20)
        Me.spinHoursNeed.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 62)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 20)
        Me.LabelControl2.Text = "Worked:"
        '
        'spinHoursWorked
        '
        Me.spinHoursWorked.Location = New System.Drawing.Point(96, 59)
        Me.spinHoursWorked.Name = "spinHoursWorked"
        Me.spinHoursWorked.Properties.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spinHoursWorked.Properties.IsFloatValue = False
        Me.spinHoursWorked.Properties.MaxValue = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.spinHoursWorked.Size = New System.Drawing.Size(90, 20)
        Me.spinHoursWorked.TabIndex = 1
        '
        'lblTotals
        '
        Me.lblTotals.Location = New System.Drawing.Point(434, 180)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(200, 40)
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(18, 340)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 28)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add Mechanic"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(124, 340)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(100, 28)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "Remove"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(426, 340)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(532, 340)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmWOLabor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 382)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWOid)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.grpTime)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWOLabor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Order Labor"
        CType(Me.bsWOLabor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTime.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWOid As System.Windows.Forms.Label
    Friend WithEvents bsWOLabor As System.Windows.Forms.BindingSource
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colMechanic As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoursNeed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoursWorked As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinHoursNeed As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinHoursWorked As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblTotals As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
