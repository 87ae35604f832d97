' Declares the designer-side half of a DevExpress form for work orders. It holds the editors,
' instruction grid, navigator and Previous/Next/Accept/Cancel buttons it shows, three
' binding-source and table-adapter pairs over one typed dataset, lookup constants and a few state
' flags. The constructor builds the controls, and Dispose later releases their container before
' handing off to the base form.
Imports smcLookups
Imports smcWorkOrders
Imports DevExpress.XtraEditors.Controls
Imports smcPrintWO
Imports DevExpress.Utils.Commands
Imports DevExpress.XtraScheduler.Commands
Imports smcDocs
Imports smcMail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWOWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, each control field lets Handles clauses elsewhere in the class bind to its
    ''' events, and assigning a new object to the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents dataInstructions As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents gridPMInstruct As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colInstructID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSequence As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUniqueID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSafetyIns As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnEditSafety As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelectSafety As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRequesterPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LargeImages As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrevious As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Binding sources and table adapters come in pairs, one pair each for work orders, assets and
    ''' instructions. Each adapter reads and writes one table of SyraTia, and its binding
    ''' source gives the bound controls the current row of that table.
    ''' </summary>
    Friend WithEvents bsWorkOrders As System.Windows.Forms.BindingSource
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taWorkOrders As ZalleVo.SyraTiaTableAdapters.WorkOrdersTableAdapter
    Friend WithEvents bsWOAssets As System.Windows.Forms.BindingSource
    Friend WithEvents taWOAssets As ZalleVo.SyraTiaTableAdapters.WOAssetsTableAdapter
    Friend WithEvents bsWOInstructions As System.Windows.Forms.BindingSource
    Friend WithEvents taWOInstructions As ZalleVo.SyraTiaTableAdapters.WOInstructionsTableAdapter
    Friend WithEvents cboLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboClassification As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboAccount As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents calcXXCriteria As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents txtInstructions As DevExpress.XtraEditors.MemoEdit

    'lookupName constants
    Const qkClasses As Int16 = 1100
    Const qkLocations As Int16 = 1200
    Const qkProjects As Int16 = 1300
    Const qkAccounts As Int16 = 1400

    ''' <summary>
    ''' TaskUID starts at -11 rather than zero, and every flag below starts False; meReadOnly gets
    ''' that value too, because a Boolean field with no initializer defaults to False.
    ''' </summary>
    Private TaskUID As Integer = -11
    Private AddingWO As Boolean = False
    Private meReadOnly As Boolean
    Private IsAdd As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to be the first call, because the control fields are declared
    ''' without New and stay Nothing until something assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the runtime finalizer calls this, so managed objects are left
        ' alone on that path; AndAlso skips the call when no container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released however
        ' Dispose was reached.
        MyBase.Dispose(disposing)
    End Sub
End Class
