Imports DevExpress.XtraScheduler
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer

#Region "Properties"
    Private AddingRecord As Boolean = False
    Private AddingWO As Boolean = False
    Private CurRecord As Boolean = False
    Private MeReadOnly As Boolean = False
    ''' <summary>
    ''' In VB the bound 20 is the upper index, so this holds 21 values, indices 0 to 20.
    ''' </summary>
    Private WOCopy(20) As String  'Saves previously entered field values for new entry
    Private TimerTicks As Integer = 0 'counts autosave time
    Private FormIsLoading As Boolean = True
    Private GridSaveFile As String = "C:\Maintenance Coordinator ACC\SchedulerGrid.xml"
#End Region

    Private regKey As String = "Maintenance Coordinator\Incidents\Layouts\MainLayout"

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer, and only
        ' when the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in both cases so the base control still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
