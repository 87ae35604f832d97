' Partial declaration of a DevExpress time tracking form that holds its control fields, its
' disposal override, the state of a start and stop clock, and its constructor. The control fields
' are Nothing until the constructor runs InitializeComponent, so nothing may touch them before
' that. The clock fields are plain per-instance values that any other part of this partial class
' can read and change. They are not tied to any control by the code here.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTimeTracker
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call and False on the finalizer
        ' path, where managed objects such as the component container must not be touched. The
        ' components container may also be Nothing if no designer component was ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes after the container is emptied, so the form's own handle and child
        ' controls are released last, whichever path led here.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler that names one of these fields in a Handles clause attach itself
    ''' again whenever the field is assigned. Friend makes the controls reachable from anywhere in
    ''' the same assembly.
    ''' </summary>
    Friend WithEvents btnRptWorkOrder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rptProjects As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnRptProjects As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rptVendor As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnRptVendor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rptEmployee As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnRptEmployee As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The BindingSource, the TimeTracker TableAdapter and the SyraTia instance are components
    ''' rather than visible controls.
    ''' </summary>
    Friend WithEvents bsTimeTracker As System.Windows.Forms.BindingSource
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRptWODetails As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taTimeTracker As ZalleVo.SyraTiaTableAdapters.TimeTrackerTableAdapter
    Friend WithEvents secCounter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinEstMins As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinActMins As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFilterOptions As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colUniqueID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWOuid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEmployeeUID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactCnt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEstTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUpdated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCompleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBillable As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustUID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClockStartTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClockRunning As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClockRunTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEmployeeName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVendorName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ckCompleted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dataTracker As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents cboDatesFilter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFltSelectEmployee As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFltEmployee As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblEmployee As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboGroupBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblGroupBy As DevExpress.XtraEditors.LabelControl

#Region " Class Variables "

    Private Const qkProjects As Short = 1300

    ''' <summary>
    ''' The five clock fields start at False, the DateTime default and zero, so a new form begins
    ''' with a stopped clock and no accumulated seconds.
    ''' </summary>
    Private ClockRunning As Boolean = False     ' flag is clock is running
    ''' <summary>
    ''' With no initializer, this holds DateTime.MinValue until a start time is assigned, so reading
    ''' it before then gives that minimum date and not the current time.
    ''' </summary>
    Private ClockStartTime As DateTime          ' defines when the clock was started
    Private ClockRunTime As Integer = 0         ' defines how long clock has been running
    Private ClockTotalTime As Integer = 0       ' total time on clock the last start
    Private ClockSavedTime As Integer = 0       ' defines time saved from all start / stops
    ''' <summary>
    ''' Starting at -1 instead of the Integer default of 0 keeps a form with no work order set
    ''' distinct from one that holds ID 0.
    ''' </summary>
    Private WOUniqueID As Integer = -1          ' defines the current Work Order Unique ID

#End Region

    ''' <summary>
    ''' InitializeComponent must be the first statement, because every WithEvents field above stays
    ''' Nothing until it creates and assigns the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
