<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWOParts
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim QtyUsedLabel As System.Windows.Forms.Label
        Dim QtyNeedLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWOParts))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.spinQtyUsed = New DevExpress.XtraEditors.SpinEdit()
        Me.bsWOParts = New System.Windows.Forms.BindingSource()
        Me.SyraTia = New ZalleVo.SyraTia()
        Me.spinQtyNeed = New DevExpress.XtraEditors.SpinEdit()
        Me.btnUpdateInventory = New DevExpress.XtraEditors.SimpleButton()
        Me.LargeImages = New System.Windows.Forms.ImageList()
        Me.dataParts = New DevExpress.XtraEditors.DataNavigator()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colWorkID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPartID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCheckedOut = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtyNeed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtyUsed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAssetID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnViewPart = New DevExpress.XtraEditors.SimpleButton()
        Me.taWOParts = New ZalleVo.SyraTiaTableAdapters.WOPartsTableAdapter()
        Me.smallImages = New System.Windows.Forms.ImageList()
        Me.grpAssignments = New DevExpress.XtraEditors.GroupControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lblWOid = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        QtyUsedLabel = New System.Windows.Forms.Label()
        QtyNeedLabel = New System.Windows.Forms.Label()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.spinQtyUsed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsWOParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQtyNeed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAssignments.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'QtyUsedLabel
        '
        QtyUsedLabel.AutoSize = True
        QtyUsedLabel.Location = New System.Drawing.Point(26, 142)
        QtyUsedLabel.Name = "QtyUsedLabel"
        QtyUsedLabel.Size = New System.Drawing.Size(56, 13)
        QtyUsedLabel.TabIndex = 3
        QtyUsedLabel.Text = "Qty Used:"
        '
        'QtyNeedLabel
        '
        QtyNeedLabel.AutoSize = True
        QtyNeedLabel.Location = New System.Drawing.Point(26, 109)
        QtyNeedLabel.Name = "QtyNeedLabel"
        QtyNeedLabel.Size = New System.Drawing.Size(57, 13)
        QtyNeedLabel.TabIndex = 1
        QtyNeedLabel.Text = "Qty Need:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.spinQtyUsed)
        Me.GroupControl1.Controls.Add(Me.spinQtyNeed)
        Me.GroupControl1.Controls.Add(Me.btnUpdateInventory)
        Me.GroupControl1.Controls.Add(QtyUsedLabel)
        Me.GroupControl1.Controls.Add(QtyNeedLabel)
        Me.GroupControl1.Location = New System.Drawing.Point(456, 167)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(207, 179)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Materials Required and Used"
        '
        'spinQtyUsed
        '
        Me.spinQtyUsed.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWOParts, "QtyUsed", True))
        Me.spinQtyUsed.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinQtyUsed.Location = New System.Drawing.Point(100, 139)
        Me.spinQtyUsed.Name = "spinQtyUsed"
        Me.spinQtyUsed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinQtyUsed.Properties.IsFloatValue = False
        Me.spinQtyUsed.Properties.Mask.EditMask = "N00"
        Me.spinQtyUsed.Size = New System.Drawing.Size(61, 20)
        Me.spinQtyUsed.TabIndex = 6
        '
        'bsWOParts
        '
        Me.bsWOParts.DataMember = "WOParts"
        Me.bsWOParts.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'spinQtyNeed
        '
        Me.spinQtyNeed.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWOParts, "QtyNeed", True))
        Me.spinQtyNeed.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinQtyNeed.Location = New System.Drawing.Point(100, 106)
        Me.spinQtyNeed.Name = "spinQtyNeed"
        Me.spinQtyNeed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinQtyNeed.Properties.IsFloatValue = False
        Me.spinQtyNeed.Properties.Mask.EditMask = "N00"
        Me.spinQtyNeed.Size = New System.Drawing.Size(61, 20)
        Me.spinQtyNeed.TabIndex = 5
        '
        'btnUpdateInventory
        '
        Me.btnUpdateInventory.ImageIndex = 2
        Me.btnUpdateInventory.ImageList = Me.LargeImages
        Me.btnUpdateInventory.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnUpdateInventory.Location = New System.Drawing.Point(39, 31)
        Me.btnUpdateInventory.Name = "btnUpdateInventory"
        Me.btnUpdateInventory.Size = New System.Drawing.Size(122, 59)
        Me.btnUpdateInventory.TabIndex = 0
        Me.btnUpdateInventory.Text = "Update Inventory"
        '
        'LargeImages
        '
        Me.LargeImages.ImageStream = CType(resources.GetObject("LargeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImages.Images.SetKeyName(0, "Close2_32h.png")
        Me.LargeImages.Images.SetKeyName(1, "WorkOrder_Parts_32O_h.png")
        Me.LargeImages.Images.SetKeyName(2, "Parts_Update32h.png")
        '
        'dataParts
        '
        Me.dataParts.DataSource = Me.bsWOParts
        Me.dataParts.Location = New System.Drawing.Point(21, 360)
        Me.dataParts.Name = "dataParts"
        Me.dataParts.Size = New System.Drawing.Size(172, 24)
        Me.dataParts.TabIndex = 2
        Me.dataParts.Text = "DataNavigator1"
        '
        'btnClose
        '
        Me.btnClose.ImageIndex = 0
        Me.btnClose.ImageList = Me.LargeImages
        Me.btnClose.Location = New System.Drawing.Point(507, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 32)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsWOParts
        Me.GridControl1.Location = New System.Drawing.Point(21, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(419, 295)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colWorkID, Me.colPartID, Me.colCheckedOut, Me.colQtyNeed, Me.colQtyUsed, Me.colAssetID, Me.colDescription})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colWorkID
        '
        Me.colWorkID.FieldName = "WorkID"
        Me.colWorkID.Name = "colWorkID"
        Me.colWorkID.OptionsColumn.AllowEdit = False
        '
        'colPartID
        '
        Me.colPartID.FieldName = "PartID"
        Me.colPartID.Name = "colPartID"
        Me.colPartID.OptionsColumn.AllowEdit = False
        '
        'colCheckedOut
        '
        Me.colCheckedOut.FieldName = "CheckedOut"
        Me.colCheckedOut.Name = "colCheckedOut"
        Me.colCheckedOut.OptionsColumn.AllowEdit = False
        '
        'colQtyNeed
        '
        Me.colQtyNeed.FieldName = "QtyNeed"
        Me.colQtyNeed.Name = "colQtyNeed"
        Me.colQtyNeed.OptionsColumn.AllowEdit = False
        '
        'colQtyUsed
        '
        Me.colQtyUsed.FieldName = "QtyUsed"
        Me.colQtyUsed.Name = "colQtyUsed"
        Me.colQtyUsed.OptionsColumn.AllowEdit = False
        '
        'colAssetID
        '
        Me.colAssetID.FieldName = "AssetID"
        Me.colAssetID.Name = "colAssetID"
        Me.colAssetID.OptionsColumn.AllowEdit = False
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowEdit = False
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 1
        Me.Label1.ImageList = Me.LargeImages
        Me.Label1.Location = New System.Drawing.Point(21, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(429, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "      Work Order Parts and Materials"
        '
        'btnViewPart
        '
        Me.btnViewPart.Location = New System.Drawing.Point(351, 360)
        Me.btnViewPart.Name = "btnViewPart"
        Me.btnViewPart.Size = New System.Drawing.Size(89, 22)
        Me.btnViewPart.TabIndex = 4
        Me.btnViewPart.Text = "View Part"
        '
        'taWOParts
        '
        Me.taWOParts.ClearBeforeFill = True
        '
        'smallImages
        '
        Me.smallImages.ImageStream = CType(resources.GetObject("smallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImages.Images.SetKeyName(0, "Add16h.png")
        Me.smallImages.Images.SetKeyName(1, "Save_16x16h.png")
        Me.smallImages.Images.SetKeyName(2, "Delete_16x16h.png")
        '
        'grpAssignments
        '
        Me.grpAssignments.Controls.Add(Me.btnSave)
        Me.grpAssignments.Controls.Add(Me.btnRemove)
        Me.grpAssignments.Controls.Add(Me.btnAdd)
        Me.grpAssignments.Location = New System.Drawing.Point(456, 51)
        Me.grpAssignments.Name = "grpAssignments"
        Me.grpAssignments.Size = New System.Drawing.Size(207, 110)
        Me.grpAssignments.TabIndex = 7
        Me.grpAssignments.Text = "Assignments"
        '
        'btnSave
        '
        Me.btnSave.ImageIndex = 1
        Me.btnSave.ImageList = Me.smallImages
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(43, 67)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 27)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save Changes"
        '
        'btnRemove
        '
        Me.btnRemove.ImageIndex = 2
        Me.btnRemove.ImageList = Me.smallImages
        Me.btnRemove.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnRemove.Location = New System.Drawing.Point(114, 34)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(77, 27)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove"
        '
        'btnAdd
        '
        Me.btnAdd.ImageIndex = 0
        Me.btnAdd.ImageList = Me.smallImages
        Me.btnAdd.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(9, 34)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(77, 27)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'lblWOid
        '
        Me.lblWOid.AutoSize = True
        Me.lblWOid.Location = New System.Drawing.Point(14, 7)
        Me.lblWOid.Name = "lblWOid"
        Me.lblWOid.Size = New System.Drawing.Size(35, 13)
        Me.lblWOid.TabIndex = 0
        Me.lblWOid.Text = "-------"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblWOid)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 398)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(675, 25)
        Me.PanelControl1.TabIndex = 8
        '
        'frmWOParts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 423)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.grpAssignments)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.dataParts)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnViewPart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWOParts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Order Parts"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.spinQtyUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWOParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQtyNeed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAssignments.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnUpdateInventory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LargeImages As System.Windows.Forms.ImageList
    Friend WithEvents bsWOParts As System.Windows.Forms.BindingSource
    Friend WithEvents colAssetID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents dataParts As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQtyUsed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colQtyNeed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colWorkID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPartID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCheckedOut As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnViewPart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taWOParts As ZalleVo.SyraTiaTableAdapters.WOPartsTableAdapter
    Friend WithEvents spinQtyUsed As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinQtyNeed As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents smallImages As System.Windows.Forms.ImageList
    Friend WithEvents grpAssignments As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblWOid As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
End Class
