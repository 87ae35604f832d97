' Runs a stopwatch for the record currently selected in bsTimeTracker. While ClockRunning is set,
' each timer tick works out the seconds since ClockStartTime. ShowTime adds the record's SavedTime
' to those seconds, shows the sum as hhh:mm:ss and writes the run's seconds to ClockRunTime. Start
' stamps the row. Pause stops ticks from updating and then folds ClockRunTime into SavedTime, so
' accumulated time survives across runs.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Filtering

Imports DevExpress.Utils
Imports DevExpress.Utils.Menu

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands

Imports DevExpress.Spreadsheet

Imports DevExpress.XtraBars

Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.iCalendar.Components


Partial Public Class frmTimeTracker
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Functions"
    ''' <summary>
    ''' Elapsed time is recomputed from ClockStartTime on every tick rather than counted up, so a
    ''' late or skipped tick cannot make the total drift.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim seconds As Integer = 0

        txtCurrent.Text = FormatDateTime(Now, DateFormat.GeneralDate)

        If ClockRunning Then
            seconds = DateDiff(DateInterval.Second, ClockStartTime, Now())

            ShowTime(seconds)
        End If
    End Sub

    ''' <summary>
    ''' Worked example: intTime 100 plus SavedTime 3700 gives formatSecs 3800, so hrs 1, tempSecs
    ''' 200, mins 3, secs 20, shown as "001:03:20"; Fix truncates the Double that / returns.
    ''' </summary>
    Private Sub ShowTime(intTime As Integer)
        Dim tempSecs As Integer
        Dim formatSecs As Integer
        Dim temptime As String
        Dim tempHours As String
        Dim tempMinutes As String
        Dim tempSeconds As String

        Dim hrs As Integer
        Dim mins As Integer
        Dim secs As Integer

        ' This early exit checks the ClockSavedTime field rather than the row's SavedTime, and it
        ' leaves both the row and ClockTotalTime untouched.
        If intTime < 1 And ClockSavedTime < 1 Then
            guageAccured.Text = "000:00:00"
            Return
        End If

        ' formatSecs is the display total; intTime alone is what goes into ClockRunTime, so
        ' SaveAccumativeTime adds only this run's seconds to SavedTime.
        formatSecs = intTime

        Dim row As System.Data.DataRowView = bsTimeTracker.Current

        ' A null or non-numeric SavedTime counts as zero.
        If Not IsDBNull(row.Item("SavedTime")) Then
            If IsNumeric(row.Item("SavedTime")) Then
                formatSecs += row.Item("SavedTime")
            End If
        End If

        ' update clockruntime field for record 
        row("ClockRunTime") = intTime

        secs = 0
        mins = 0
        hrs = 0

        ' Hours are not capped: "000" pads to three digits but prints more above 999.
        If formatSecs >= 3600 Then
            hrs = Fix(formatSecs / 3600)
            tempSecs = formatSecs Mod 3600
            mins = Fix(tempSecs / 60)
            secs = tempSecs Mod 60
        Else
            If formatSecs >= 60 Then
                mins = Fix(formatSecs / 60)
                secs = formatSecs Mod 60
            Else
                secs = formatSecs
            End If
        End If

        tempHours = Format(hrs, "000")
        tempMinutes = Format(mins, "00")
        tempSeconds = Format(secs, "00")
        temptime = tempHours & ":" & tempMinutes & ":" & tempSeconds

        If Trim(temptime) <> "" Then
            Try
                guageAccured.Text = temptime
            Catch ex As Exception
            End Try
            secCounter.Text = formatSecs.ToString
        End If

        ' set clocktotaltime to the seconds
        ClockTotalTime = formatSecs
    End Sub

    ''' <summary>
    ''' ClockRunTime is reset to 0 while SavedTime is kept, so a resumed clock adds onto earlier
    ''' runs.
    ''' </summary>
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click

        If bsTimeTracker.Count > 0 Then
            ClockStartTime = Now()
            Dim row As System.Data.DataRowView = bsTimeTracker.Current
            row("ClockRunning") = True
            row.Item("ClockStartTime") = ClockStartTime
            row.Item("ClockRunTime") = 0

            ClockRunning = True

            SetRunState(True)
        Else
            MessageBox.Show("The is no current record. Count not start clock.", "Start Clock", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


    End Sub

    Private Sub SetRunState(isRunning As Boolean)
        btnStart.Enabled = Not isRunning
        btnPause.Enabled = isRunning
        btnStop.Enabled = isRunning
    End Sub

    ''' <summary>
    ''' ClockRunning is cleared first so no later tick rewrites ClockRunTime; SaveAccumativeTime
    ''' then folds in the seconds from the last tick.
    ''' </summary>
    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        If ClockRunning Then
            ClockRunning = False


            Dim row As System.Data.DataRowView = bsTimeTracker.Current

            ClockStartTime = Nothing
            row("ClockRunning") = False
            row.Item("ClockStartTime") = DBNull.Value

            SaveAccumativeTime()
            SetRunState(False)
        End If
    End Sub

    ''' <summary>
    ''' Example: SavedTime 3700 and ClockRunTime 100 become SavedTime 3800 and ClockRunTime 0. Null
    ''' columns count as 0, and zeroing ClockRunTime keeps a second pause from adding the same run
    ''' twice.
    ''' </summary>
    Private Sub SaveAccumativeTime()

        Dim row As System.Data.DataRowView = bsTimeTracker.Current
        Dim newAcctime As Integer = 0
        Dim newRunTime As Integer = 0
        Dim iNewTime As Integer

        If Not IsDBNull(row("SavedTime")) Then
            newAcctime = row.Item("SavedTime")
        End If

        If Not IsDBNull(row("ClockRunTime")) Then
            newRunTime = row.Item("ClockRunTime")
        End If

        iNewTime = newAcctime + newRunTime

        row("SavedTime") = iNewTime
        row("ClockRunTime") = 0
    End Sub

#End Region

End Class
