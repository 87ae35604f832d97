<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditPerform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuditPerform))
        Me.LargeImages = New System.Windows.Forms.ImageList()
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton()
        Me.cboResponse = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.bsAnswers = New System.Windows.Forms.BindingSource()
        Me.SyraTia = New ZalleVo.SyraTia()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dataQuestions = New DevExpress.XtraEditors.DataNavigator()
        Me.bsQuestions = New System.Windows.Forms.BindingSource()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroupID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuestion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemOrder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.taQuestions = New ZalleVo.SyraTiaTableAdapters.AuditItemsTableAdapter()
        Me.taAnswers = New ZalleVo.SyraTiaTableAdapters.WOAuditsTableAdapter()
        CType(Me.cboResponse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAnswers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsQuestions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LargeImages
        '
        Me.LargeImages.ImageStream = CType(resources.GetObject("LargeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImages.Images.SetKeyName(0, "Audit_32h.png")
        Me.LargeImages.Images.SetKeyName(1, "CompleteOK2_32h.png")
        Me.LargeImages.Images.SetKeyName(2, "Close2_32h.png")
        '
        'btnAccept
        '
        Me.btnAccept.ImageIndex = 1
        Me.btnAccept.ImageList = Me.LargeImages
        Me.btnAccept.Location = New System.Drawing.Point(20, 392)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(182, 38)
        Me.btnAccept.TabIndex = 6
        Me.btnAccept.Text = "Accept Changes and Close"
        '
        'cboResponse
        '
        Me.cboResponse.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsAnswers, "Initial", True))
        Me.cboResponse.Location = New System.Drawing.Point(256, 344)
        Me.cboResponse.Name = "cboResponse"
        Me.cboResponse.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboResponse.Properties.Sorted = True
        Me.cboResponse.Size = New System.Drawing.Size(218, 20)
        Me.cboResponse.TabIndex = 5
        '
        'bsAnswers
        '
        Me.bsAnswers.DataMember = "WOAudits"
        Me.bsAnswers.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(253, 328)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Audit Response"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Audit Questions"
        '
        'dataQuestions
        '
        Me.dataQuestions.Buttons.Append.Visible = False
        Me.dataQuestions.Buttons.CancelEdit.Visible = False
        Me.dataQuestions.Buttons.EndEdit.Visible = False
        Me.dataQuestions.Buttons.Remove.Visible = False
        Me.dataQuestions.DataSource = Me.bsQuestions
        Me.dataQuestions.Location = New System.Drawing.Point(17, 328)
        Me.dataQuestions.Name = "dataQuestions"
        Me.dataQuestions.Size = New System.Drawing.Size(173, 24)
        Me.dataQuestions.TabIndex = 3
        Me.dataQuestions.Text = "DataNavigator1"
        Me.dataQuestions.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.Center
        '
        'bsQuestions
        '
        Me.bsQuestions.DataMember = "AuditItems"
        Me.bsQuestions.DataSource = Me.SyraTia
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsQuestions
        Me.GridControl1.Location = New System.Drawing.Point(17, 73)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(457, 249)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemID, Me.colGroupID, Me.colQuestion, Me.colItemOrder})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colItemID
        '
        Me.colItemID.FieldName = "ItemID"
        Me.colItemID.Name = "colItemID"
        '
        'colGroupID
        '
        Me.colGroupID.FieldName = "GroupID"
        Me.colGroupID.Name = "colGroupID"
        '
        'colQuestion
        '
        Me.colQuestion.FieldName = "Question"
        Me.colQuestion.Name = "colQuestion"
        Me.colQuestion.Visible = True
        Me.colQuestion.VisibleIndex = 0
        '
        'colItemOrder
        '
        Me.colItemOrder.FieldName = "ItemOrder"
        Me.colItemOrder.Name = "colItemOrder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 0
        Me.Label1.ImageList = Me.LargeImages
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(263, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "      Work Order Audit"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageIndex = 2
        Me.btnCancel.ImageList = Me.LargeImages
        Me.btnCancel.Location = New System.Drawing.Point(361, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(113, 38)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'taQuestions
        '
        Me.taQuestions.ClearBeforeFill = True
        '
        'taAnswers
        '
        Me.taAnswers.ClearBeforeFill = True
        '
        'frmAuditPerform
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(493, 443)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.cboResponse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dataQuestions)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAuditPerform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Perform Audit"
        CType(Me.cboResponse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAnswers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsQuestions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LargeImages As System.Windows.Forms.ImageList
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboResponse As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dataQuestions As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents colItemOrder As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuestion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroupID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bsQuestions As System.Windows.Forms.BindingSource
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taQuestions As SyraTiaTableAdapters.AuditItemsTableAdapter
    Friend WithEvents bsAnswers As System.Windows.Forms.BindingSource
    Friend WithEvents taAnswers As SyraTiaTableAdapters.WOAuditsTableAdapter
End Class
