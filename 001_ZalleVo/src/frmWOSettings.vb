' Partial, so these declarations join any other Partial frmWOSettings declarations into one form
' class that derives from XtraForm at compile time.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWOSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' disposing is True only for an explicit Dispose call. On the finalizer path it is False,
        ' and the container is left alone because its members may already be finalized. components
        ' can stay Nothing when no designer component needed a container, which is why it is
        ' checked.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base XtraForm dispose runs on both paths, and only after the container has been
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses. Every field
    ''' here is Nothing until InitializeComponent assigns it, so none of them may be touched before
    ''' that call.
    ''' </summary>
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents colorContract2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorPM4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorPM3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorPM2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorPM1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtContractPM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPM4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPM3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPM2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txPM1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents colorContract1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorWO6 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorWO5 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorWO4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorWO3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorWO2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents spinPMSteps As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents spinPMSign As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents spinPMParts As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents spinWOSteps As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents spinWOSign As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents spinWOParts As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckAllowNewNotices As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnSelectRecipients As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNewNotices As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ckAllowDoneNotices As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' bsMainSettings, MCMainDataSet and taMainSettings follow the usual typed-dataset arrangement:
    ''' the generated MainSettingsTableAdapter fills and updates MCMainDataSet's table through its
    ''' Fill and Update methods, and a BindingSource is the layer that controls bind through.
    ''' </summary>
    Friend WithEvents bsMainSettings As System.Windows.Forms.BindingSource
    Friend WithEvents MCMainDataSet As ZalleVo.MCMainDataSet
    Friend WithEvents taMainSettings As ZalleVo.MCMainDataSetTableAdapters.MainSettingsTableAdapter
    Friend WithEvents ckPMLocation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckWOLocation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spinTimeLimit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Smallmages As System.Windows.Forms.ImageList
    Friend WithEvents lblPM2 As System.Windows.Forms.Label
    Friend WithEvents lblPM1 As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ckAutoGen As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' These are Private Short constants with distinct values 1 through 9. Const values are inlined
    ''' at each use, so changing a number here changes every comparison or index that uses the name.
    ''' </summary>
    Const pntLogo As Short = 1
    Const pntComments As Short = 2
    Const pntSafety As Short = 3
    Const pntTasks As Short = 4
    Const pntProperty As Short = 5
    Const pntParts As Short = 6
    Const pntDoneInfo As Short = 7
    Const pntPartsNeed As Short = 8
    Const pntSteps As Short = 9

    ''' <summary>
    ''' Numbering continues from 10 to 13, with pntLocation placed between the set constants, and no
    ''' value repeats across both blocks. Any new entry needs a value that is not already taken.
    ''' </summary>
    Const setAllowRepairNotice As Short = 10
    Const setAllowDoneNotice As Short = 11
    Const pntLocation As Short = 12
    Const setGenTimeLimit As Short = 13

    ''' <summary>
    ''' InitializeComponent must be the first call, because it creates the controls and data
    ''' components declared above. Code added after it can rely on those fields being set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
