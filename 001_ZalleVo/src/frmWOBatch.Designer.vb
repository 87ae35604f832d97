<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWOBatch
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSubject = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.bsBatch = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSelected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTaskID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAssetName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lblCount = New DevExpress.XtraEditors.LabelControl()
        Me.btnSelectAll = New DevExpress.XtraEditors.SimpleButton()
        Me.grpActions = New DevExpress.XtraEditors.GroupControl()
        Me.cboNewStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSetStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.bsBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl1.Text = "Subject:"
        '
        'cboSubject
        '
        Me.cboSubject.Location = New System.Drawing.Point(75, 12)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSubject.Size = New System.Drawing.Size(400, 20)
        Me.cboSubject.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsBatch
        Me.GridControl1.Location = New System.Drawing.Point(12, 42)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(660, 300)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSelected, Me.colPeriod, Me.colTaskID, Me.colStartDate, Me.colEndDate, Me.colStatusName, Me.colAssetName})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colSelected
        '
        Me.colSelected.Caption = "Select"
        Me.colSelected.FieldName = "Selected"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Visible = True
        Me.colSelected.VisibleIndex = 0
        Me.colSelected.Width = 50
        '
        'colPeriod
        '
        Me.colPeriod.Caption = "Period"
        Me.colPeriod.FieldName = "Period"
        Me.colPeriod.Name = "colPeriod"
        Me.colPeriod.OptionsColumn.AllowEdit = False
        Me.colPeriod.Visible = True
        Me.colPeriod.VisibleIndex = 1
        Me.colPeriod.Width = 60
        '
        'colTaskID
        '
        Me.colTaskID.Caption = "Work Order"
        Me.colTaskID.FieldName = "TaskID"
        Me.colTaskID.Name = "colTaskID"
        Me.colTaskID.OptionsColumn.AllowEdit = False
        Me.colTaskID.Visible = True
        Me.colTaskID.VisibleIndex = 2
        Me.colTaskID.Width = 80
        '
        'colStartDate
        '
        Me.colStartDate.Caption = "Start"
        Me.colStartDate.DisplayFormat.FormatString = "d"
        Me.colStartDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colStartDate.FieldName = "StartDate"
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.OptionsColumn.AllowEdit = False
        Me.colStartDate.Visible = True
        Me.colStartDate.VisibleIndex = 3
        Me.colStartDate.Width = 80
        '
        'colEndDate
        '
        Me.colEndDate.Caption = "End"
        Me.colEndDate.DisplayFormat.FormatString = "d"
        Me.colEndDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colEndDate.FieldName = "EndDate"
        Me.colEndDate.Name = "colEndDate"
        Me.colEndDate.OptionsColumn.AllowEdit = False
        Me.colEndDate.Visible = True
        Me.colEndDate.VisibleIndex = 4
        Me.colEndDate.Width = 80
        '
        'colStatusName
        '
        Me.colStatusName.Caption = "Status"
        Me.colStatusName.FieldName = "StatusName"
        Me.colStatusName.Name = "colStatusName"
        Me.colStatusName.OptionsColumn.AllowEdit = False
        Me.colStatusName.Visible = True
        Me.colStatusName.VisibleIndex = 5
        Me.colStatusName.Width = 110
        '
        'colAssetName
        '
        Me.colAssetName.Caption = "Asset"
        Me.colAssetName.FieldName = "AssetName"
        Me.colAssetName.Name = "colAssetName"
        Me.colAssetName.OptionsColumn.AllowEdit = False
        Me.colAssetName.Visible = True
        Me.colAssetName.VisibleIndex = 6
        Me.colAssetName.Width = 140
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(120, 356)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(200, 20)
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(12, 350)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(100, 28)
        Me.btnSelectAll.TabIndex = 2
        Me.btnSelectAll.Text = "Check All"
        '
        'grpActions
        '
        Me.grpActions.Controls.Add(Me.cboNewStatus)
        Me.grpActions.Controls.Add(Me.btnSetStatus)
        Me.grpActions.Controls.Add(Me.btnDelete)
        Me.grpActions.Location = New System.Drawing.Point(12, 386)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(520, 62)
        Me.grpActions.TabIndex = 3
        Me.grpActions.Text = "Batch Actions (checked work orders)"
        '
        'cboNewStatus
        '
        Me.cboNewStatus.Location = New System.Drawing.Point(12, 28)
        Me.cboNewStatus.Name = "cboNewStatus"
        Me.cboNewStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNewStatus.Size = New System.Drawing.Size(180, 20)
        Me.cboNewStatus.TabIndex = 0
        '
        'btnSetStatus
        '
        Me.btnSetStatus.Location = New System.Drawing.Point(198, 24)
        Me.btnSetStatus.Name = "btnSetStatus"
        Me.btnSetStatus.Size = New System.Drawing.Size(100, 28)
        Me.btnSetStatus.TabIndex = 1
        Me.btnSetStatus.Text = "Set Status"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(408, 24)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(572, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmWOBatch
        '
        Me.CancelButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 460)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.cboSubject)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.grpActions)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWOBatch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Related Work Orders - Batch Actions"
        CType(Me.bsBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpActions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bsBatch As System.Windows.Forms.BindingSource
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSelected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTaskID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSelectAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpActions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboNewStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSetStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
