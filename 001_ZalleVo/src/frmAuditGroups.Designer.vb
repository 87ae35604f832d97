<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuditGroups))
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LargeImages = New System.Windows.Forms.ImageList()
        Me.btnSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dataAuditItems = New DevExpress.XtraEditors.DataNavigator()
        Me.bsAuditQuestions = New System.Windows.Forms.BindingSource()
        Me.SyraTia = New ZalleVo.SyraTia()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroupID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuestion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemOrder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridItems = New DevExpress.XtraGrid.GridControl()
        Me.gridGroups = New DevExpress.XtraGrid.GridControl()
        Me.bsAuditGroups = New System.Windows.Forms.BindingSource()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colGroupID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dataAuditGroups = New DevExpress.XtraEditors.DataNavigator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.taAuditGroups = New ZalleVo.SyraTiaTableAdapters.AuditGroupsTableAdapter()
        Me.taAuditQuestions = New ZalleVo.SyraTiaTableAdapters.AuditItemsTableAdapter()
        CType(Me.bsAuditQuestions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAuditGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageIndex = 2
        Me.btnCancel.ImageList = Me.LargeImages
        Me.btnCancel.Location = New System.Drawing.Point(623, 366)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 40)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'LargeImages
        '
        Me.LargeImages.ImageStream = CType(resources.GetObject("LargeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImages.Images.SetKeyName(0, "Audit_32h.png")
        Me.LargeImages.Images.SetKeyName(1, "CompleteOK2_32h.png")
        Me.LargeImages.Images.SetKeyName(2, "Close2_32h.png")
        '
        'btnSelect
        '
        Me.btnSelect.ImageIndex = 1
        Me.btnSelect.ImageList = Me.LargeImages
        Me.btnSelect.Location = New System.Drawing.Point(60, 366)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(91, 40)
        Me.btnSelect.TabIndex = 7
        Me.btnSelect.Text = "Select"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(338, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Audit Questions"
        '
        'dataAuditItems
        '
        Me.dataAuditItems.DataSource = Me.bsAuditQuestions
        Me.dataAuditItems.Location = New System.Drawing.Point(341, 323)
        Me.dataAuditItems.Name = "dataAuditItems"
        Me.dataAuditItems.Size = New System.Drawing.Size(241, 24)
        Me.dataAuditItems.TabIndex = 6
        Me.dataAuditItems.Text = "DataNavigator1"
        Me.dataAuditItems.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.End
        '
        'bsAuditQuestions
        '
        Me.bsAuditQuestions.DataMember = "AuditItems"
        Me.bsAuditQuestions.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemID, Me.colGroupID1, Me.colQuestion, Me.colItemOrder})
        Me.GridView2.GridControl = Me.gridItems
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colItemID
        '
        Me.colItemID.FieldName = "ItemID"
        Me.colItemID.Name = "colItemID"
        '
        'colGroupID1
        '
        Me.colGroupID1.FieldName = "GroupID"
        Me.colGroupID1.Name = "colGroupID1"
        '
        'colQuestion
        '
        Me.colQuestion.Caption = "Question"
        Me.colQuestion.FieldName = "Question"
        Me.colQuestion.Name = "colQuestion"
        Me.colQuestion.Visible = True
        Me.colQuestion.VisibleIndex = 1
        Me.colQuestion.Width = 362
        '
        'colItemOrder
        '
        Me.colItemOrder.Caption = "Order"
        Me.colItemOrder.FieldName = "ItemOrder"
        Me.colItemOrder.Name = "colItemOrder"
        Me.colItemOrder.Visible = True
        Me.colItemOrder.VisibleIndex = 0
        Me.colItemOrder.Width = 51
        '
        'gridItems
        '
        Me.gridItems.DataSource = Me.bsAuditQuestions
        Me.gridItems.Location = New System.Drawing.Point(341, 53)
        Me.gridItems.MainView = Me.GridView2
        Me.gridItems.Name = "gridItems"
        Me.gridItems.Size = New System.Drawing.Size(434, 264)
        Me.gridItems.TabIndex = 5
        Me.gridItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'gridGroups
        '
        Me.gridGroups.DataSource = Me.bsAuditGroups
        Me.gridGroups.Location = New System.Drawing.Point(12, 53)
        Me.gridGroups.MainView = Me.GridView1
        Me.gridGroups.Name = "gridGroups"
        Me.gridGroups.Size = New System.Drawing.Size(302, 264)
        Me.gridGroups.TabIndex = 2
        Me.gridGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'bsAuditGroups
        '
        Me.bsAuditGroups.DataMember = "AuditGroups"
        Me.bsAuditGroups.DataSource = Me.SyraTia
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colGroupID, Me.colDescription})
        Me.GridView1.GridControl = Me.gridGroups
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsDetail.EnableMasterViewMode = False
        Me.GridView1.OptionsDetail.ShowDetailTabs = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colGroupID
        '
        Me.colGroupID.FieldName = "GroupID"
        Me.colGroupID.Name = "colGroupID"
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Audit Groups"
        '
        'dataAuditGroups
        '
        Me.dataAuditGroups.DataSource = Me.bsAuditGroups
        Me.dataAuditGroups.Location = New System.Drawing.Point(15, 324)
        Me.dataAuditGroups.Name = "dataAuditGroups"
        Me.dataAuditGroups.Size = New System.Drawing.Size(241, 24)
        Me.dataAuditGroups.TabIndex = 3
        Me.dataAuditGroups.Text = "DataNavigator1"
        Me.dataAuditGroups.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.End
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 0
        Me.Label1.ImageList = Me.LargeImages
        Me.Label1.Location = New System.Drawing.Point(7, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "      Audit Setups"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'taAuditGroups
        '
        Me.taAuditGroups.ClearBeforeFill = True
        '
        'taAuditQuestions
        '
        Me.taAuditQuestions.ClearBeforeFill = True
        '
        'frmAuditGroups
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(784, 414)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dataAuditItems)
        Me.Controls.Add(Me.gridItems)
        Me.Controls.Add(Me.gridGroups)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dataAuditGroups)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAuditGroups"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Order Audits"
        CType(Me.bsAuditQuestions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAuditGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents colGroupID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LargeImages As System.Windows.Forms.ImageList
    Friend WithEvents colQuestion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemOrder As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dataAuditItems As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridGroups As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colGroupID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dataAuditGroups As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bsAuditGroups As BindingSource
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taAuditGroups As ZalleVo.SyraTiaTableAdapters.AuditGroupsTableAdapter
    Friend WithEvents bsAuditQuestions As BindingSource
    Friend WithEvents taAuditQuestions As ZalleVo.SyraTiaTableAdapters.AuditItemsTableAdapter
End Class
