''' <summary>
''' Dialog that reports how many work orders are overdue and asks whether to view them; either
''' button saves the reminder checkbox through SaveSetting, then hides the form with an OK or Cancel
''' result.
''' </summary>
Public Class frmPastDue

    ''' <summary>
    ''' The caller passes the count, so 3 shows "You have 3 Overdue work orders." followed by a
    ''' blank line and the question.
    ''' </summary>
    Public Sub LoadandConnect(ByVal RecCount As Integer)
        Dim str As String
        str = "You have " & RecCount.ToString & " Overdue work orders." & vbCrLf & vbCrLf
        str = str & "DO YOU WANT TO VIEW THEM NOW?"
        lblNotice.Text = str

        Me.Activate()
    End Sub

    Private Sub btnAccept_Click(sender As System.Object, e As System.EventArgs) Handles btnAccept.Click
        ' Both buttons save the checkbox first, so the choice is kept whether the user accepts or
        ' declines.
        SaveCheckOverdue()
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub
    Private Sub SaveCheckOverdue()
        ' The value is stored as the text "True" or "False", not as a Boolean.
        If ckEnableNotice.Checked = True Then
            SaveSetting("Maintenance Coordinator", "Scheduler", "Check Over", "True")
        Else
            SaveSetting("Maintenance Coordinator", "Scheduler", "Check Over", "False")
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        SaveCheckOverdue()
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub frmPastDue_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Errors from disposing the splash screen are ignored, so loading goes on even if it is
        ' already gone.
        On Error Resume Next
        SplashScreen1.Dispose()
        Me.Activate()
    End Sub

End Class
