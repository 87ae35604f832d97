Imports System.Data.Odbc
Imports System.Windows.Forms

''' <summary>
''' What the tests share: the seeded databases, and a watcher that answers the windows a job
''' opens (dialogs and message boxes) while the test's own call runs.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly WorkConn As String = ZalleVo.My.Settings.MCWorkConnectionString
    Friend ReadOnly MainConn As String = ZalleVo.My.Settings.MCMainConnectionString

    Friend Function Scalar(conn As String, sql As String, ParamArray values() As Object) As Object
        Using cn As New OdbcConnection(conn), cmd As New OdbcCommand(sql, cn)
            For Each v In values
                cmd.Parameters.AddWithValue("p", v)
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Closes any window but the scheduler's still open ten seconds after it appeared, so that a
    ''' window no test answers fails that test instead of stopping the run.
    ''' </summary>
    Private ReadOnly Backstop As New Threading.Timer(AddressOf CloseForgotten, Nothing, 1000, 1000)
    Private ReadOnly Appeared As New Dictionary(Of Form, Date)

    ''' <summary>The forms shown now, or Nothing while the list of open forms is changing.</summary>
    Private Function ShownForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.IsHandleCreated AndAlso f.Visible).ToList()
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    Private Sub CloseForgotten(state As Object)
        Dim forms = ShownForms()
        If forms Is Nothing Then Return
        SyncLock Appeared
            For Each f In forms
                If TypeOf f Is ZalleVo.frmScheduler Then Continue For
                If Not Appeared.ContainsKey(f) Then
                    Appeared(f) = Date.Now
                ElseIf Date.Now - Appeared(f) > TimeSpan.FromSeconds(10) Then
                    Appeared(f) = Date.MaxValue.AddDays(-1)
                    Dim form = f
                    form.BeginInvoke(New MethodInvoker(Sub() form.Close()))
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>Forms seen by the watcher, by caption, in the order they opened.</summary>
    Friend ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' While the returned object lives, every form that opens is passed to answer and then closed
    ''' with Cancel, unless answer returns True (it keeps the form); the forms open when it started
    ''' are left alone.
    ''' </summary>
    Friend Function Watch(Optional answer As Func(Of Form, Boolean) = Nothing) As IDisposable
        Return New Watcher(answer)
    End Function

    Private Class Watcher
        Implements IDisposable
        Private ReadOnly Timer As Threading.Timer
        Private ReadOnly Known As New HashSet(Of Form)

        Public Sub New(answer As Func(Of Form, Boolean))
            SyncLock Seen
                Seen.Clear()
            End SyncLock
            For Each f As Form In Application.OpenForms
                Known.Add(f)
            Next
            Timer = New Threading.Timer(
                Sub()
                    Dim forms = ShownForms()
                    If forms Is Nothing Then Return
                    For Each f In forms
                        SyncLock Known
                            If Not Known.Add(f) Then Continue For
                        End SyncLock
                        Dim form = f
                        ' Noted at once: a form closed before the UI thread runs the answer is still seen.
                        SyncLock Seen
                            Seen.Add(form.Text)
                        End SyncLock
                        form.BeginInvoke(New MethodInvoker(
                            Sub()
                                Dim keep = False
                                Try
                                    If answer IsNot Nothing Then keep = answer(form)
                                Catch ex As Exception
                                    SyncLock Seen
                                        Seen.Add(ex.ToString())
                                    End SyncLock
                                End Try
                                If Not keep AndAlso form.Visible Then
                                    form.DialogResult = DialogResult.Cancel
                                    form.Close()
                                End If
                            End Sub))
                    Next
                End Sub, Nothing, 20, 20)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Dispose()
        End Sub
    End Class

    ''' <summary>Lets the form's events and timers run for a while.</summary>
    Friend Sub Pump(Optional ms As Integer = 300)
        Dim until = Date.Now.AddMilliseconds(ms)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Module

''' <summary>
''' The scheduler window opened once by the start-up (MainStartup), kept open for the screen and
''' ribbon tests.
''' </summary>
Friend Module Scheduler

    Private Window As ZalleVo.frmScheduler

    Friend Function Open() As ZalleVo.frmScheduler
        If Window Is Nothing OrElse Window.IsDisposed Then
            Using Watch(Function(f) TypeOf f Is ZalleVo.frmScheduler)
                ZalleVo.modSchedulerRights.MainStartup()
                Pump(500)
            End Using
            Window = Application.OpenForms.OfType(Of ZalleVo.frmScheduler).First()
        End If
        Return Window
    End Function

    Friend Function Main() As ZalleVo.ucScheduler
        Dim f = Open()
        f.NavBarControl1.ActiveGroup = f.NavBarControl1.Groups(0)
        Return f.GroupControl1.Controls.OfType(Of ZalleVo.ucScheduler).Single()
    End Function

    ''' <summary>
    ''' Runs click and returns the captions of the windows it opened; each is closed with Cancel,
    ''' message boxes after pressing the button named by answers (by caption), if any.
    ''' </summary>
    Friend Function Opened(click As Action, ParamArray answers() As String) As List(Of String)
        Using Watch(Function(f)
                        For Each b In f.Controls.OfType(Of Button)()
                            If answers.Contains(b.Text.Replace("&", "")) Then b.PerformClick() : Return True
                        Next
                        Return False
                    End Function)
            click()
            Pump()
        End Using
        Return Seen.ToList()
    End Function

End Module
