Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.MainModule

    ''' <summary>
    ''' Globals and small helpers shared by the Maintenance Coordinator programs: the two connection
    ''' strings, folders, launching, e-mail check, the activity log, time lists and minute counts.
    ''' </summary>
    Module modGeneralFunctions

        ''' <summary>
        ''' Connection string of the work-order database; set by GetMCSet.
        ''' </summary>
        Public connWork As String = ""
        ''' <summary>
        ''' Connection string of the main database (equipment, employees, inventory); set by GetMCSet.
        ''' </summary>
        Public connMain As String = ""

        Private Const AppName As String = "Maintenance Coordinator"
        Private Const LogFileName As String = "ZalleVo.log"

        ''' <summary>
        ''' Loads the Maintenance Coordinator settings at start-up: the connection strings, the
        ''' dictionary path and the user's UserUID.
        ''' </summary>
        Public Sub GetMCSet()
            connWork = ZalleVo.My.Settings.MCWorkConnectionString
            connMain = ZalleVo.My.Settings.MCMainConnectionString
            ' The reports of the print part read its own settings, so they take these connections.
            Call New smcPrintWO.printWO().UseConnections(connMain, connWork)
            ZalleVo.modWorkFunctions.DicPath = GetSetting(AppName, "Settings", "DicPath", AppPath())
            Try
                Using conn As New OleDb.OleDbConnection(connMain)
                    conn.Open()
                    Dim cmd As New OleDb.OleDbCommand("SELECT UserUID FROM UserSecurity WHERE UserName = ?", conn)
                    cmd.Parameters.AddWithValue("@UserName", Environment.UserName)
                    smcModules.modStartup.UserUID = Convert.ToInt32(cmd.ExecuteScalar())
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Maintenance Coordinator Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' The program's folder, without a trailing separator.
        ''' </summary>
        Public Function AppPath() As String
            Return System.Windows.Forms.Application.StartupPath.TrimEnd(Path.DirectorySeparatorChar)
        End Function

        ''' <summary>
        ''' The user's temp folder, without a trailing separator.
        ''' </summary>
        Public Function TempFolderPath() As String
            Return Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)
        End Function

        ''' <summary>
        ''' Opens a file, folder or web address with its program; "MailTo: address" opens a new
        ''' mail to that address.
        ''' </summary>
        Public Sub LaunchApp(ByVal strTarget As String)
            Dim target As String = Trim(strTarget)
            If target.StartsWith("MailTo:", StringComparison.OrdinalIgnoreCase) Then
                target = "mailto:" & Trim(target.Substring(7))
            End If
            Try
                Process.Start(target)
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbCrLf & vbCrLf & strTarget, "Launch", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' True when the text is one e-mail address (name@domain.tld). With AllowMailTo a leading
        ''' "MailTo: " is accepted and not checked.
        ''' </summary>
        Public Function ValidEmail(ByVal strAddress As String, ByVal AllowMailTo As Boolean) As Boolean
            Dim address As String = Trim(strAddress)
            If AllowMailTo AndAlso address.StartsWith("MailTo:", StringComparison.OrdinalIgnoreCase) Then
                address = Trim(address.Substring(7))
            End If
            Return Regex.IsMatch(address, "^[^@\s;,]+@[^@\s;,]+\.[^@\s;,.]+$")
        End Function

        ''' <summary>
        ''' Appends a dated line to a log file (ZalleVo.log when no name is given) in the program's
        ''' folder, or in the temp folder when the program's folder is not writable.
        ''' </summary>
        Public Sub AppendLogFile(ByVal strEntry As String, ByVal strFile As String)
            If Trim(strFile) = "" Then strFile = LogFileName
            Dim line As String = Format(Now, "yyyy-MM-dd HH:mm:ss") & vbTab & strEntry & Environment.NewLine
            Try
                File.AppendAllText(Path.Combine(AppPath(), strFile), line)
            Catch ex As Exception
                Try
                    File.AppendAllText(Path.Combine(TempFolderPath(), strFile), line)
                Catch ex2 As Exception
                End Try
            End Try
        End Sub

        ''' <summary>
        ''' Fills the list with the times of a day, one every intStep minutes, as text like "8:00 AM".
        ''' </summary>
        Public Sub FillComboTimes(ByVal cbo As ComboBox, ByVal intStep As Integer)
            cbo.Items.Clear()
            For Each t As String In TimesOfDay(intStep)
                cbo.Items.Add(t)
            Next
            ' A drop-down list bound before it was filled shows its value only once read again.
            For Each b As Binding In cbo.DataBindings
                If b.IsBinding Then b.ReadValue()
            Next
        End Sub

        Public Sub FillComboTimes(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, ByVal intStep As Integer)
            cbo.Properties.Items.Clear()
            For Each t As String In TimesOfDay(intStep)
                cbo.Properties.Items.Add(t)
            Next
        End Sub

        Private Function TimesOfDay(ByVal intStep As Integer) As List(Of String)
            Dim times As New List(Of String)
            If intStep < 1 Then intStep = 30
            For m As Integer = 0 To 1439 Step intStep
                times.Add(Date.MinValue.AddMinutes(m).ToString("h:mm tt", CultureInfo.InvariantCulture))
            Next
            Return times
        End Function

        ''' <summary>
        ''' The whole hours of a minute count.
        ''' </summary>
        Public Function TimeToHours(ByVal intMinutes As Integer) As Integer
            Return intMinutes \ 60
        End Function

        ''' <summary>
        ''' The minutes left over after the whole hours of a minute count.
        ''' </summary>
        Public Function TimeToMinutes(ByVal intMinutes As Integer) As Integer
            Return intMinutes Mod 60
        End Function

        ''' <summary>
        ''' Hours and minutes as one minute count, the form the times are saved in.
        ''' </summary>
        Public Function TimeToInteger(ByVal intHours As Integer, ByVal intMinutes As Integer) As Integer
            Return intHours * 60 + intMinutes
        End Function

        ''' <summary>
        ''' Splits a minute count into hours and minutes.
        ''' </summary>
        Public Sub TimeHrsMins(ByVal intTime As Integer, ByRef intHours As Integer, ByRef intMinutes As Integer)
            intHours = TimeToHours(intTime)
            intMinutes = TimeToMinutes(intTime)
        End Sub

    End Module

End Namespace
